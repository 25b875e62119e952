#!/bin/sh
# Stands in for the web hosts' real certificates: makes the web stand-in's CA trusted system-wide
# (ca-certificates-mono's hook syncs it into Mono's store). Usage: trust-ca.sh <cafolder>/webhost-ca.crt
# Each CA has its own name and file, so several stand-in CAs can be trusted side by side.
set -e
f=/usr/local/share/ca-certificates/webhost-ca-$(sha1sum "$1" | cut -c1-8).crt
[ -f "$f" ] && exit 0
cp "$1" "$f"
update-ca-certificates
