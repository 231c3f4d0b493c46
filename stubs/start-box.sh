#!/bin/sh
# Starts the stand-in of the CAN simulator box: builds the pty ioctl shim (stubs/ptyshim) and the
# box program (stubs/CanBox) when missing, joins /dev/ttyUSBcansim0 (the program's side) and
# /tmp/cansim-box (the box's side) with socat, and runs the box with mono in the background.
# Frames to inject as another ECU: echo "000 01 00" > /tmp/cansim-box.in
# Idempotent: what already runs is left running. Log: /tmp/cansim-box.log
set -e
here=$(cd "$(dirname "$0")" && pwd)
[ -f "$here/ptyshim/ptyshim.so" ] || gcc -shared -fPIC -o "$here/ptyshim/ptyshim.so" "$here/ptyshim/ptyshim.c" -ldl
exe="$here/CanBox/bin/Debug/net48/CanBox.exe"
[ -f "$exe" ] || dotnet build "$here/CanBox/CanBox.vbproj" -nologo -v q >/dev/null
if ! { [ -e /dev/ttyUSBcansim0 ] && [ -e /tmp/cansim-box ] && [ -f /tmp/cansim-socat.pid ] && kill -0 "$(cat /tmp/cansim-socat.pid)" 2>/dev/null; }; then
    socat -d -d pty,raw,echo=0,link=/dev/ttyUSBcansim0 pty,raw,echo=0,link=/tmp/cansim-box >/tmp/cansim-socat.log 2>&1 &
    echo $! >/tmp/cansim-socat.pid
    rm -f /tmp/cansim-box.pid
    i=0
    while ! { [ -e /dev/ttyUSBcansim0 ] && [ -e /tmp/cansim-box ]; }; do
        i=$((i + 1)); [ $i -lt 100 ] || { echo "socat links did not appear" >&2; exit 1; }
        sleep 0.1
    done
fi
if ! { [ -f /tmp/cansim-box.pid ] && kill -0 "$(cat /tmp/cansim-box.pid)" 2>/dev/null; }; then
    [ -p /tmp/cansim-box.in ] || mkfifo /tmp/cansim-box.in
    # Read-write open of the fifo: no wait for a writer, and no end of input when one leaves.
    mono "$exe" /tmp/cansim-box <>/tmp/cansim-box.in >/tmp/cansim-box.log 2>&1 &
    echo $! >/tmp/cansim-box.pid
    i=0
    until grep -q "CanBox:" /tmp/cansim-box.log 2>/dev/null; do
        i=$((i + 1)); [ $i -lt 100 ] || { echo "box did not start, see /tmp/cansim-box.log" >&2; exit 1; }
        sleep 0.1
    done
fi
echo "CAN simulator box on /dev/ttyUSBcansim0; run the program with LD_PRELOAD=$here/ptyshim/ptyshim.so"
