#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -c Release tests/PXFAdjLoader.Tests.vbproj
# The device stand-in's modem-line shim, without which SerialPort.Open fails on its pseudo-terminal.
shim="$PWD/stubs/modemlines.so"
[ "$shim" -nt stubs/modemlines.c ] || gcc -shared -fPIC -O2 -Wall -o "$shim" stubs/modemlines.c -ldl
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/bin/Release/net48
MONO_IOMAP=all xvfb-run -a env LD_PRELOAD="$shim" mono "$runner" PXFAdjLoader.Tests.dll
