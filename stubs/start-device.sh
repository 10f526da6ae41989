#!/bin/bash
# Stand-in for the PXF temperature controller and its serial line (not part of PXFAdjLoader).
#
# Starts a socat pseudo-terminal pair and the stand-in device (PXFDevice.exe, a Modbus RTU slave)
# on one end; the program's end is /dev/ttyUSB9, which Mono's SerialPort.GetPortNames() lists.
# Returns once the device is ready; stubs/stop-device.sh stops both.
#
#   stubs/start-device.sh [--stations 1,2,5-7] [--version "F10 "] [--pilc TEXT] [--serial TEXT]
#                         [--delay MS] [--hole START-END]...
#   (options go to the device unchanged; see "mono stubs/bin/Release/net48/PXFDevice.exe --help")
#
# Start the program with the modem-line shim, or SerialPort.Open fails on the pseudo-terminal
# ("Inappropriate ioctl for device"); from the repository root:
#   xvfb-run -a env LD_PRELOAD="$PWD/stubs/modemlines.so" MONO_IOMAP=all mono src/bin/Release/net48/PXFAdjLoader.exe
# and choose /dev/ttyUSB9 as the port.
#
# Environment: PXFDEV_LINK (program's end, default /dev/ttyUSB9), PXFDEV_PTY (device's end,
# default /tmp/pxfdev-pty), PXFDEV_RUN (pid file and logs, default /tmp/pxfdev).
set -euo pipefail

here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
link="${PXFDEV_LINK:-/dev/ttyUSB9}"
pty="${PXFDEV_PTY:-/tmp/pxfdev-pty}"
run="${PXFDEV_RUN:-/tmp/pxfdev}"
exe="$here/bin/Release/net48/PXFDevice.exe"

mkdir -p "$run"
if [ -f "$run/pids" ]; then
    for pid in $(cat "$run/pids"); do
        if kill -0 "$pid" 2>/dev/null; then
            echo "start-device: already running (pids $(tr '\n' ' ' < "$run/pids")); run stubs/stop-device.sh first" >&2
            exit 1
        fi
    done
    rm -f "$run/pids"
fi

# The shim, rebuilt when its source is newer.
if [ ! -f "$here/modemlines.so" ] || [ "$here/modemlines.c" -nt "$here/modemlines.so" ]; then
    gcc -shared -fPIC -O2 -Wall -o "$here/modemlines.so" "$here/modemlines.c" -ldl
fi
# The device, built when missing or older than its sources.
if [ ! -f "$exe" ] || [ -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$exe")" ]; then
    dotnet build "$here/PXFDevice.vbproj" -c Release -nologo -v q >"$run/build.log" 2>&1 ||
        { cat "$run/build.log" >&2; echo "start-device: build failed" >&2; exit 1; }
fi

for l in "$link" "$pty"; do
    if [ -L "$l" ]; then rm -f "$l"; elif [ -e "$l" ]; then echo "start-device: $l exists and is not a link" >&2; exit 1; fi
done

setsid socat -d -d "pty,rawer,echo=0,link=$link" "pty,rawer,echo=0,link=$pty" >"$run/socat.log" 2>&1 </dev/null &
echo $! >"$run/pids"
for _ in $(seq 100); do
    [ -e "$link" ] && [ -e "$pty" ] && break
    sleep 0.1
done
if ! [ -e "$link" ] || ! [ -e "$pty" ]; then
    cat "$run/socat.log" >&2; "$here/stop-device.sh"; echo "start-device: socat did not start" >&2; exit 1
fi

# nohup: the device may take the terminal as its controlling one; a hang-up must not end it.
setsid nohup mono "$exe" --port "$pty" "$@" >"$run/device.log" 2>&1 </dev/null &
echo $! >>"$run/pids"
for _ in $(seq 300); do
    grep -q "ready on" "$run/device.log" 2>/dev/null && break
    kill -0 "$(tail -n 1 "$run/pids")" 2>/dev/null || break
    sleep 0.1
done
if ! grep -q "ready on" "$run/device.log"; then
    cat "$run/device.log" >&2; "$here/stop-device.sh"; echo "start-device: the device did not start" >&2; exit 1
fi
grep "ready on" "$run/device.log"
echo "start-device: program's port $link, log $run/device.log, pids $(tr '\n' ' ' <"$run/pids")"
