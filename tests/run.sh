#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-in database and runs the tests under Mono
# on a virtual display.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/stubs/sqlserver/start.sh"
dotnet build "$top/tests/MidaFen.Tests/MidaFen.Tests.vbproj" -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd "$top/tests/MidaFen.Tests/bin/Debug/net48"
cp "$top/src/CFG.INI" .
MONO_IOMAP=all xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" MidaFen.Tests.dll -parallel none
