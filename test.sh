#!/usr/bin/env bash
# Builds the page, starts the site on a fresh store, and runs the tests against it over HTTP.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
"$root/build.sh"
"$root/start.sh" --reset
log=$(mktemp)
dotnet test "$root/tests/PageTests.vbproj" -nologo | tee "$log" || status=$?
sed -nE 's/.*Failed: +([0-9]+), Passed: +([0-9]+),.*/\2 passed, \1 failed/p' "$log" | tail -n 1
exit "${status:-0}"
