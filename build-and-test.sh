#!/bin/sh
# Builds everything (the native stand-ins, App with JaMP's launcher, the tests) and runs the tests
# under Xvfb, as README.md says.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -o stubs/native/libwinstubs.so stubs/native/winstubs.c -lX11
dotnet build launcher/JaMP.vbproj -c Release
dotnet build tests/Tests.vbproj -c Release
# A home of their own keeps the tests' registry (Mono keeps it under ~/.mono) apart from the user's.
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME=$(mktemp -d) PATH="$PWD/stubs:$PATH" MONO_IOMAP=all timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" \
    mono "$runner" \
    tests/bin/Release/Tests.dll -noappdomain "$@"
