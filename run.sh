#!/usr/bin/env bash
# ./run.sh        builds, creates the database from its schema when missing, serves http://127.0.0.1:8080/ until stopped
# ./run.sh stop   stops the servers of another ./run.sh
# ./run.sh test   starts the site, runs the tests, stops the site
cd "$(dirname "$0")" || exit 1
stop() { for pid in run/*.pid; do [ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null; rm -f "$pid"; done; }
[ "$1" = stop ] && { stop; exit 0; }
set -e
mkdir -p run
dotnet build src/App.vbproj -nologo -v q
[ -f src/App_Data/app.db ] || sqlite3 src/App_Data/app.db < src/App_Data/schema.sql
trap stop EXIT; trap exit INT TERM
fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > run/mono.log 2>&1 & echo $! > run/mono.pid
nginx -p "$PWD" -c nginx.conf
for i in $(seq 120); do curl -sf -o /dev/null "http://127.0.0.1:8080/Admin/ClientContactTypeview.aspx?ID=1" && break; sleep 1; done
if [ "$1" = test ]; then dotnet test tests -nologo; exit; fi
echo "Serving http://127.0.0.1:8080/Admin/ClientContactTypeview.aspx?ID=1; Ctrl-C stops it"
wait
