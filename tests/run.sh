#!/bin/sh
# Builds the program and its tests, then runs every test under Mono on a virtual display, with
# a settings store (HOME) of its own.
set -e
cd "$(dirname "$0")/.."
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
dotnet build tests/VSDSP.Tests.vbproj -nologo -v q
OUT=$(mktemp)
set +e
HOME=$(mktemp -d) xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/VSDSP.Tests.dll -noappdomain "$@" | tee "$OUT"
RC=$?
set -e
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$OUT" |
    awk '{ print "tests: " $1 - $3 - $4 - $2 " passed, " $3 + $2 " failed" }'
exit $RC
