#!/bin/bash
# Builds everything and runs all tests (README: "Build and test"): starts the SQL Server and web
# stand-ins on free ports with fresh folders, then runs the xunit tests under Xvfb with Mono.
set -euo pipefail
cd "$(dirname "$0")/.."
for p in stubs/SqlServer/SqlServer.vbproj stubs/WebHost/WebHost.vbproj tests/Tests.vbproj; do
    dotnet build "$p" -nologo -v q
done
T=$(mktemp -d)
mkdir -p "$T/sql" "$T/web" "$T/data"
port() { python3 -c 'import socket; s=socket.socket(); s.bind(("127.0.0.1",0)); print(s.getsockname()[1])'; }
SQLPORT=$(port); WEBPORT=$(port)
CA="${QC_WEBHOST_CA:-$HOME/.qc-webhost-ca}"
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll "$SQLPORT" "$T/sql" > "$T/sql.log" 2>&1 &
SQLPID=$!
dotnet stubs/WebHost/bin/Debug/net10.0/WebHost.dll "$WEBPORT" "$T/web" "$CA" > "$T/web.log" 2>&1 &
WEBPID=$!
trap 'kill $SQLPID $WEBPID 2>/dev/null; rm -rf "$T"' EXIT
until [ -f "$CA/webhost-ca.crt" ] && grep -q listening "$T/web.log" && grep -q "stand-in on" "$T/sql.log"; do sleep 0.2; done
bash stubs/WebHost/trust-ca.sh "$CA/webhost-ca.crt"
export QC_SQLSERVER="127.0.0.1,$SQLPORT" QC_TEST_WEB="$T/web" QC_TEST_WEBPORT="$WEBPORT" QC_TEST_WEBLOG="$T/web.log"
export XDG_DATA_HOME="$T/data" MONO_IOMAP=all http_proxy="http://127.0.0.1:$WEBPORT"
cd tests/bin/Debug/net48
# The runner sits next to the program's files: Application.StartupPath is the runner's folder.
cp "$HOME"/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* .
xvfb-run -a -s "-screen 0 1400x900x24" mono xunit.console.exe QC.Tests.dll -parallel none -noshadow -noappdomain -xml "$T/results.xml" "$@" &
XPID=$!
# The runner writes the results when all tests ran; a thread the program left waiting (a download,
# a dialog) may keep Mono from exiting after that.
while kill -0 $XPID 2>/dev/null && [ ! -s "$T/results.xml" ]; do sleep 2; done
for i in $(seq 15); do kill -0 $XPID 2>/dev/null && sleep 2; done
pkill -P $XPID mono 2>/dev/null || true
wait $XPID || true
# The failures once more, at the end of the output.
python3 - "$T/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
for t in a.iter("test"):
    if t.get("result") == "Fail":
        print("FAILED", t.get("name"), "--", " | ".join((t.findtext("failure/message") or "").strip().splitlines()[:3]))
print("total", a.get("total"), "failed", a.get("failed"), "errors", a.get("errors"))
sys.exit(0 if a.get("failed") == "0" and a.get("errors") == "0" else 1)
PY
