#!/usr/bin/env bash
# Starts the program: builds it, starts the database stand-in on 127.0.0.1:1433 (data kept in ./data) and runs
# ELSANOR.exe under Mono from its build folder (ini file, templates and stand-ins lie there), under Xvfb when there
# is no display. The database stand-in stops when the program ends.
set -eu
cd "$(dirname "$0")"
dotnet build src -nologo -v:q
dotnet build stubs/SqlServer -nologo -v:q
mkdir -p data
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "$PWD/data" > data/SqlServer.log 2>&1 &
db=$!
trap 'kill $db 2>/dev/null' EXIT
for i in $(seq 50); do grep -q . data/SqlServer.log 2>/dev/null && break; sleep 0.2; done
cd src/bin/Debug/net48
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono ELSANOR.exe "$@"; else xvfb-run -a mono ELSANOR.exe "$@"; fi
