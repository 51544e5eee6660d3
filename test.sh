#!/bin/sh
# Builds every program into out/ and runs the tests under Mono, with a virtual display for
# the windows the programs open.
set -e
cd "$(dirname "$0")"
export LC_ALL=C.UTF-8 MONO_IOMAP=all
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
# GDI32.DLL stand-in (stubs/gdi32), beside SYTALIX.exe in out/
cc -shared -fPIC -o out/libgdi32.so stubs/gdi32/gdi32.c -l:libgdiplus.so.0 -l:libcairo.so.2
xvfb-run -a mono out/Tests.exe
