#!/usr/bin/env bash
# Builds and starts the stand-in service in the background, unless one already answers on the port:
#   bash stubs/EReturnService/start.sh <port> <store folder> [accounts file]
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=$1; store=$2
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }
answers && exit 0
dotnet build -nologo -v q "$here/EReturnService.vbproj" >/dev/null
mkdir -p "$store"
nohup mono "$here/bin/Debug/net48/EReturnService.exe" "$@" >"$store/service.log" 2>&1 &
for _ in $(seq 100); do answers && exit 0; sleep 0.1; done
echo "the stand-in service did not start; see $store/service.log" >&2; exit 1
