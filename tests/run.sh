#!/usr/bin/env bash
# Builds every part, starts the stand-ins the tests talk to (the box, the VCOM pairs) and runs the
# tests under mono and Xvfb. Ends with the line "N passed, N failed"; exits non-zero on a failure.
set -uo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
dotnet build CANSimulator.slnx -nologo -v q -clp:ErrorsOnly || exit 1
sh stubs/start-box.sh >/dev/null || exit 1
sh stubs/vcom-pairs.sh || exit 1
export MONO_IOMAP=all PATH="$root/stubs:$PATH" LD_PRELOAD="$root/stubs/ptyshim/ptyshim.so"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd tests/CANSimulator.Tests/bin/Debug/net48
# The test assembly is the only argument: the program reads its own command line at start.
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" CANSimulator.Tests.dll 2>&1 | tee /tmp/cansim-tests.log
status=${PIPESTATUS[0]}
line=$(grep -E "^\s*=== TEST EXECUTION SUMMARY|Total: [0-9]+" /tmp/cansim-tests.log | grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" | tail -1)
total=$(echo "$line" | sed -E 's/Total: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
if [ -z "$line" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - failed - errors - skipped)) passed, $((failed + errors)) failed"
[ "$status" -eq 0 ] && [ $((failed + errors)) -eq 0 ]
