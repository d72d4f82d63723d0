#!/bin/bash
# Starts the SQL Server stand-in (SQLite in data/) and the program under Mono; stops the stand-in when the program ends.
# Usage: stubs/start.sh [EXTRA.sql ...]   (SOLDEVO_SQL_PORT overrides the port 14330)
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
port=${SOLDEVO_SQL_PORT:-14330}
data=$root/data
db=$data/soldevo.db
server=$root/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll
exe=$root/src/bin/Debug/net48/SOLDEVO.exe

[ -f "$server" ] || dotnet build "$root/stubs/SqlServer/SqlServer.vbproj"
[ -f "$exe" ] || flock /tmp/build.lock dotnet build "$root/src/SOLDEVO.vbproj"

mkdir -p "$data"
init=()
if [ ! -f "$db" ]; then new=1; init=(--init "$root/db/schema.sql"); fi
for f in "$@"; do init+=(--init "$(realpath "$f")"); done

log=$data/sqlserver.log
dotnet "$server" --port "$port" --db "$db" "${init[@]}" > "$log" 2>&1 &
pid=$!
trap 'kill $pid 2>/dev/null' EXIT
until grep -qs listening "$log"; do
    if ! kill -0 $pid 2>/dev/null; then
        cat "$log"
        [ -n "$new" ] && rm -f "$db"
        exit 1
    fi
    sleep 0.2
done

cd "$(dirname "$exe")"
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then mono SOLDEVO.exe; else xvfb-run -a mono SOLDEVO.exe; fi
