#!/usr/bin/env bash
# Starts the program: builds it, sets up the printer stand-in (stubs/Printer), starts the database stand-in on
# 127.0.0.1:1433 (data kept in ./data) and runs ELSANOR.exe under Mono from its build folder (ini file, templates
# and stand-ins lie there), under Xvfb when there is no display. The database stand-in stops when the program ends.
set -eu
cd "$(dirname "$0")"
dotnet build src -nologo -v:q
dotnet build stubs/SqlServer -nologo -v:q
bash stubs/Printer/printer.sh
# The ARJ32.EXE stand-in (stubs/Arj) hands on to Debian's arj.
command -v arj >/dev/null || { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq arj >/dev/null; }
mkdir -p data
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "$PWD/data" > data/SqlServer.log 2>&1 &
db=$!
trap 'kill $db 2>/dev/null' EXIT
for i in $(seq 50); do grep -q . data/SqlServer.log 2>/dev/null && break; sleep 0.2; done
cd src/bin/Debug/net48
locale -a 2>/dev/null | grep -qi '^ru_RU.utf8$' || localedef -i ru_RU -f UTF-8 ru_RU.UTF-8
export MONO_IOMAP=all LANG=ru_RU.UTF-8
if [ -n "${DISPLAY:-}" ]; then mono ELSANOR.exe "$@"; else xvfb-run -a mono ELSANOR.exe "$@"; fi
