#!/usr/bin/env bash
# Starts the program as a user would: builds it, starts the SQL Server stand-in (stubs/SqlServer) on a
# fresh database from db/ at the port Interest/App.config names (127.0.0.1,14330), runs Interest.exe under mono
# (under xvfb-run when there is no display) and stops the stand-in when the program ends.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Interest.sln -c Release -v q -nologo >/dev/null
port=$(grep -o '127.0.0.1,[0-9]*' Interest/App.config | cut -d, -f2)
log=$(mktemp)
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll "$port" db/Interest.sql db/Seed.sql >"$log" &
server=$!
trap 'kill $server 2>/dev/null; rm -f "$log"' EXIT
until grep -q listening "$log"; do kill -0 $server || exit 1; sleep 0.2; done
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono Interest/bin/Release/net48/Interest.exe
else
  xvfb-run -a mono Interest/bin/Release/net48/Interest.exe
fi
