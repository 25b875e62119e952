#!/bin/bash
# Starts QC with the stand-ins it needs (README: "Start"): the SQL Server stand-in on 127.0.0.1:14330
# and the web stand-in on 127.0.0.1:18080, their data under $QC_HOME (default ~/.qc).
set -euo pipefail
cd "$(dirname "$0")"
for p in stubs/SqlServer/SqlServer.vbproj stubs/WebHost/WebHost.vbproj src/App.vbproj; do
    dotnet build "$p" -nologo -v q
done
D="${QC_HOME:-$HOME/.qc}"
CA="${QC_WEBHOST_CA:-$HOME/.qc-webhost-ca}"
mkdir -p "$D/sql" "$D/web"
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 14330 "$D/sql" > "$D/sql.log" 2>&1 &
SQLPID=$!
dotnet stubs/WebHost/bin/Debug/net10.0/WebHost.dll 18080 "$D/web" "$CA" > "$D/web.log" 2>&1 &
WEBPID=$!
trap 'kill $SQLPID $WEBPID 2>/dev/null' EXIT
until [ -f "$CA/webhost-ca.crt" ] && grep -q listening "$D/web.log" && grep -q "stand-in on" "$D/sql.log"; do sleep 0.2; done
bash stubs/WebHost/trust-ca.sh "$CA/webhost-ca.crt"
export QC_SQLSERVER=127.0.0.1,14330 MONO_IOMAP=all http_proxy=http://127.0.0.1:18080
mono src/bin/Debug/net48/QC.exe
