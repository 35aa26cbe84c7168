#!/usr/bin/env bash
# Builds and runs all tests: starts the site (start.sh), builds the VB test project and runs it under Mono.
set -euo pipefail
cd "$(dirname "$0")"
./start.sh
dotnet build tests/Tests.vbproj -nologo -v q | grep -E "error|Build succeeded"
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net461 -name xunit.console.exe)
set +e
mono "$runner" tests/bin/Debug/net461/Tests.dll -noshadow -parallel none | tee run/tests.log
status=${PIPESTATUS[0]}
set -e
# the closing line with the counts: N passed, N failed
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' run/tests.log |
    awk '{ print "tests: " $1 - $2 - $3 " passed, " $2 + $3 " failed" }'
exit $status
