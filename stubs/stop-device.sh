#!/bin/bash
# Stand-in for the PXF temperature controller and its serial line (not part of PXFAdjLoader):
# stops the device and the socat pair that stubs/start-device.sh started (by the pids it wrote).
# Environment as for start-device.sh: PXFDEV_LINK, PXFDEV_PTY, PXFDEV_RUN.
set -uo pipefail

link="${PXFDEV_LINK:-/dev/ttyUSB9}"
pty="${PXFDEV_PTY:-/tmp/pxfdev-pty}"
run="${PXFDEV_RUN:-/tmp/pxfdev}"

if [ -f "$run/pids" ]; then
    # The device first (the last pid), then socat.
    for pid in $(tac "$run/pids"); do
        # Only our own socat and mono, in case a pid was freed and reused meanwhile.
        case "$(cat "/proc/$pid/comm" 2>/dev/null)" in socat | mono*) ;; *) continue ;; esac
        kill "$pid" 2>/dev/null || continue
        for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
        kill -9 "$pid" 2>/dev/null || true
    done
    rm -f "$run/pids"
fi
for l in "$link" "$pty"; do [ -L "$l" ] && rm -f "$l"; done
echo "stop-device: stopped"
