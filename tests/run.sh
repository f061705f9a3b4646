#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono (a display is needed: DISPLAY).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src/QUARANEX.vbproj -nologo -v q
dotnet build tests/QUARANEX.Tests.vbproj -nologo -v q
cd tests/bin/Debug
MONO_IOMAP=all timeout 1500 mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe QUARANEX.Tests.dll -noappdomain -parallel none
