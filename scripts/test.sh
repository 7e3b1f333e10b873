#!/usr/bin/env bash
# Builds the page and the tests, starts PostgreSQL (database made anew) and the host, runs the
# tests under mono, then stops what it started.
set -eu
. "$(dirname "$0")/lib.sh"
host_stop; db_stop
build
dotnet build "$ROOT/tests/Tests.vbproj" -nologo -v q
trap 'host_stop; db_stop' EXIT
db_start fresh
host_start
export APP_URL="http://127.0.0.1:$HTTP_PORT"
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
set +e
mono "$runner" "$ROOT/tests/bin/Tests.dll" -noshadow -parallel none "$@" | tee "$RUN/tests.log"
rc=${PIPESTATUS[0]}
set -e
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$RUN/tests.log" | tail -n 1 |
    { read -r total errors failed skipped && echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed"; }
exit $rc
