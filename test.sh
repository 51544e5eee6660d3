#!/bin/sh
# Builds every program into out/ and runs the tests under Mono, with a virtual display for
# the windows the programs open.
set -e
cd "$(dirname "$0")"
export LC_ALL=C.UTF-8 MONO_IOMAP=all
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
xvfb-run -a mono out/tests/Tests.exe
