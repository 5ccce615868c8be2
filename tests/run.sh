#!/bin/bash
# Builds the program and its tests, then runs the tests with xunit's console runner under Mono on a virtual display.
set -e
cd "$(dirname "$0")/.."
make -s -C stubs
dotnet build tests -v q -nologo
packages=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
rm -f tests/bin/results.xml
LD_LIBRARY_PATH="$PWD/stubs" timeout 600 xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/tests.dll -parallel none -xml tests/bin/results.xml "$@"
