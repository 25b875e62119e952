#!/bin/sh
# Stands in for the web hosts' real certificates: makes the web stand-in's CA trusted system-wide
# (ca-certificates-mono's hook syncs it into Mono's store). Usage: trust-ca.sh <cafolder>/webhost-ca.crt
set -e
cp "$1" /usr/local/share/ca-certificates/webhost-ca.crt
update-ca-certificates
