#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -c Release tests/PXFAdjLoader.Tests.vbproj
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/bin/Release/net48
MONO_IOMAP=all xvfb-run -a mono "$runner" PXFAdjLoader.Tests.dll
