#!/bin/sh
# Stand-in for the outside program's virtual serial port server: makes the twelve pty pairs
# /tmp/vcom/VCOMn.C (the simulator's side) <-> /tmp/vcom/VCOMn.S (the outside program's side).
# Idempotent: a pair whose link is already there is left running.
mkdir -p /tmp/vcom
for n in 1 2 3 4 5 6 7 8 9 10 11 12; do
  [ -e /tmp/vcom/VCOM$n.C ] && [ -e /tmp/vcom/VCOM$n.S ] && continue
  rm -f /tmp/vcom/VCOM$n.C /tmp/vcom/VCOM$n.S
  setsid socat pty,raw,echo=0,link=/tmp/vcom/VCOM$n.C pty,raw,echo=0,link=/tmp/vcom/VCOM$n.S </dev/null >/dev/null 2>&1 &
done
for i in $(seq 50); do
  [ -e /tmp/vcom/VCOM12.C ] && [ -e /tmp/vcom/VCOM12.S ] && [ -e /tmp/vcom/VCOM1.S ] && exit 0
  sleep 0.1
done
echo "vcom-pairs.sh: the pty pairs did not appear (is socat installed?)" >&2
exit 1
