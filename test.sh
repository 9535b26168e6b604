#!/usr/bin/env bash
# The test command: starts the site with start.sh, loads the tests' rows, runs the tests and
# stops the site again. Run as root.
set -euo pipefail
cd "$(dirname "$0")"
setsid ./start.sh &
site=$!
trap 'kill -- -$site' EXIT
for try in $(seq 120); do
    curl -sf -o /dev/null http://localhost:8080/Resultdisplay.aspx && break
    kill -0 $site
    sleep 1
done
mysql < tests/testdata.sql
dotnet test tests
