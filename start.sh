#!/usr/bin/env bash
# Builds and starts SimpleIndexing in the folder given (made if missing; default: the current
# folder), where it keeps its XML files. The vendor's key server can't be had, so the stand-in in
# stubs/KeyServer answers for it on this machine: Mono's WebClient goes through http_proxy.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build -v q -nologo "$here/src" >/dev/null
dotnet build -v q -nologo "$here/stubs/KeyServer" >/dev/null
mkdir -p "${1:-.}" && cd "${1:-.}"
port=${KEY_SERVER_PORT:-8765}
mono "$here/stubs/KeyServer/bin/Debug/net48/KeyServer.exe" "$port" &
server=$!
trap 'kill $server' EXIT
http_proxy=http://127.0.0.1:$port mono "$here/src/bin/Debug/net48/SimpleIndexing.exe"
