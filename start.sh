#!/usr/bin/env bash
# Starts the CAN simulator as the README says: builds it, starts the stand-ins of the box and of
# the virtual COM ports, and runs the program with mono from its own folder (where its data files
# lie), on $DISPLAY or else under Xvfb. Arguments go on to the program: [VCOMn] [settings.dcfg]
# [machine.nspj] [od.od].
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/CANSimulator.slnx" -nologo -v q -clp:ErrorsOnly
sh "$root/stubs/start-box.sh"
sh "$root/stubs/vcom-pairs.sh"
export MONO_IOMAP=all PATH="$root/stubs:$PATH" LD_PRELOAD="$root/stubs/ptyshim/ptyshim.so"
cd "$root/001_CANSimulator/src/bin/Debug/net48"
if [ -n "${DISPLAY:-}" ]; then exec mono CANSimulator.exe "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono CANSimulator.exe "$@"
