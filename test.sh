#!/bin/sh
# Builds every program into out/ and runs the tests under Mono, with a virtual display for
# the windows the programs open.
set -e
cd "$(dirname "$0")"
export LC_ALL=C.UTF-8 MONO_IOMAP=all
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
status=0
xvfb-run -a mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" out/tests/Tests.dll -xml out/tests/results.xml "$@" || status=$?
sed -n 's/.*<assembly .* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' out/tests/results.xml
exit $status
