#!/usr/bin/env bash
# Builds everything, serves the application on its own ports and runs all the tests, installing
# what they need.
export PORT="${PORT:-8089}" FASTCGI_PORT="${FASTCGI_PORT:-9089}"
source "$(dirname "$0")/lib.sh"
install_missing chromium=chromium chromedriver=chromium-driver
build
start_database
start_web
status=0
dotnet test "$ROOT/tests/Tests.vbproj" -nologo > "$RUN/test.log" 2>&1 || status=$?
grep -v "warning MSB3277" "$RUN/test.log"
# The closing line in the plain form: N passed, N failed.
sed -nE 's/.*Failed: +([0-9]+), Passed: +([0-9]+).*/tests: \2 passed, \1 failed/p' "$RUN/test.log"
exit $status
