#!/usr/bin/env bash
# Builds, makes a fresh database (seed and test rows), starts the site with start.sh,
# runs the tests against it, stops what it started and prints "N passed, N failed".
set -u
root=$(cd "$(dirname "$0")" && pwd)
db="$root/src/App_Data/allevel.db"
mkdir -p "$root/.run"
rm -f "$db"
sqlite3 "$db" < "$root/src/App_Data/allevel.sql"
sqlite3 "$db" < "$root/tests/data.sql"
"$root/start.sh" > "$root/.run/site.log" 2>&1 &
site=$!
trap 'kill $site 2>/dev/null; wait $site' EXIT
for _ in $(seq 120); do curl -s -o /dev/null http://127.0.0.1:8080/login.aspx && break; sleep 1; done
dotnet test "$root/tests/Allevel.Tests.vbproj" 2>&1 | tee "$root/.run/test.log"
status=${PIPESTATUS[0]}
count() { grep -oE "$1: +[0-9]+" "$root/.run/test.log" | tail -1 | grep -oE '[0-9]+' || echo 0; }
echo "$(count Passed) passed, $(count Failed) failed"
exit "$status"
