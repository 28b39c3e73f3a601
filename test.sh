#!/usr/bin/env bash
# Builds and starts the site as start.sh does, then runs the tests, which drive it over HTTP.
set -euo pipefail
cd "$(dirname "$0")"
bash start.sh
set +e
dotnet test tests/Tests.vbproj -nologo 2>&1 | tee .site/logs/tests.log
status=${PIPESTATUS[0]}
summary=$(grep -E "Failed: +[0-9]+, Passed: +[0-9]+" .site/logs/tests.log | tail -1)
passed=$(sed -E 's/.*Passed: +([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: +([0-9]+).*/\1/' <<<"$summary")
echo "${passed:-0} passed, ${failed:-0} failed"
exit "$status"
