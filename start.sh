#!/usr/bin/env bash
# Builds the control and serves src/ on http://127.0.0.1:8080: nginx in front of fastcgi-mono-server4.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj
fastcgi-mono-server4 /applications=/:src /socket=tcp:127.0.0.1:9000 &
trap "kill $!" EXIT
nginx -p "$PWD/" -c nginx.conf
