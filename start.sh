#!/usr/bin/env bash
# Builds and starts Pyramid under Mono, with the score server stand-in (stubs/ScoreServer) on
# 127.0.0.1, which the program reaches through the http_proxy setting, and the browser stand-in
# (stubs/browser) first on PATH.
set -uo pipefail
cd "$(dirname "$0")"
port=${SCORE_PORT:-8642}
dotnet build src/Pyramid.vbproj -nologo -v q || exit 1
dotnet build stubs/ScoreServer/ScoreServer.vbproj -nologo -v q || exit 1
mono stubs/ScoreServer/bin/Debug/net48/ScoreServer.exe "$port" &
server=$!
trap 'kill $server 2>/dev/null' EXIT
PATH="$PWD/stubs/browser:$PATH" http_proxy=http://127.0.0.1:$port MONO_IOMAP=all mono src/bin/Debug/net48/Pyramid.exe
