#!/usr/bin/env bash
# Builds the solution, starts PostgreSQL and the SQL Server stand-in on a fresh test database
# and runs the tests under Xvfb with Mono.
set -e
cd "$(dirname "$0")"
dotnet build TeldaLio.sln
. ./db.sh
trap db_stop EXIT
db_start 54331 14331 teldalio_test 1
set +e
MONO_IOMAP=all timeout 1200 xvfb-run -a mono tests/TeldaLio.Tests/bin/Debug/net48/xunit.console.exe tests/TeldaLio.Tests/bin/Debug/net48/TeldaLio.Tests.dll -noshadow -appdomains denied "$@" | tee /var/tmp/teldalio/test.log
rc=${PIPESTATUS[0]}
n() { grep -oE "$1: [0-9]+" /var/tmp/teldalio/test.log | tail -n 1 | grep -oE "[0-9]+" || echo 0; }
echo "$(( $(n Total) - $(n Failed) - $(n Skipped) - $(n Errors) )) passed, $(( $(n Failed) + $(n Errors) )) failed, $(n Skipped) skipped"
exit $rc
