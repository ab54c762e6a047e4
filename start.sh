#!/usr/bin/env bash
# Starts UberoidTool, which takes firmwareinstall from its own folder, src/bin/Debug/net48. The
# stand-in update server (stubs/UpdateServer) starts first on 127.0.0.1 at port UPDATE_PORT (8765
# unless set), the program reaches it as its HTTP proxy, and it is stopped when the program exits.
# stubs/ goes on PATH for the format.com stand-in.
set -eu
repo=$(cd "$(dirname "$0")" && pwd)
port=${UPDATE_PORT:-8765}
dotnet build -v q --nologo "$repo/src" >/dev/null
dotnet build -v q --nologo "$repo/stubs/UpdateServer" >/dev/null
mono "$repo/stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe" "$port" &
server=$!
trap 'kill $server' EXIT
PATH="$repo/stubs:$PATH" http_proxy=http://127.0.0.1:$port mono "$repo/src/bin/Debug/net48/UberoidTool.exe"
