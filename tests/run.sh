#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/solvelix.Tests.vbproj -c Release -nologo -v q
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472" -name xunit.console.exe)
LANG=en_NZ.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Release/net48/solvelix.Tests.dll -parallel none "$@"
