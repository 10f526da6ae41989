#!/usr/bin/env bash
# Builds the program, its tests and the device stand-in, starts the stand-in, then runs the tests
# under Xvfb with the modem-line shim (stubs/) so the program can open the stand-in's port.
set -euo pipefail
cd "$(dirname "$0")"
root="$PWD"
# Outside CI and the main checkout, each work tree gets its own stand-in link, so parallel runs
# do not stop each other's device.
name="$(basename "$root")"
if [ -z "${CI:-}" ] && [ "$name" != main ]; then
  export PXFDEV_LINK="${PXFDEV_LINK:-/dev/ttyUSB9$name}" PXFDEV_PTY="${PXFDEV_PTY:-/tmp/pxfdev-pty-$name}" PXFDEV_RUN="${PXFDEV_RUN:-/tmp/pxfdev-$name}"
fi
dotnet build -c Release tests/PXFAdjLoader.Tests.vbproj
stubs/stop-device.sh >/dev/null 2>&1 || true
stubs/start-device.sh
trap 'stubs/stop-device.sh >/dev/null 2>&1 || true' EXIT
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/bin/Release/net48
status=0
PXF_ROOT="$root" MONO_IOMAP=all timeout 1500 xvfb-run -a env LD_PRELOAD="$root/stubs/modemlines.so" mono "$runner" PXFAdjLoader.Tests.dll | tee "$root/tests/last-run.txt" || status=$?
# The runner's totals as one plain closing line.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$root/tests/last-run.txt" |
  while read -r total errors failed skipped; do echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"; done
exit $status
