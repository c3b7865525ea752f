#!/usr/bin/env bash
# Builds everything and runs all tests (xunit under Mono, in a virtual X display).
set -e
cd "$(dirname "$0")"
dotnet build Melnovik.sln -nologo -v q -clp:ErrorsOnly
# The stand-ins for SetThreadExecutionState and a MIDI input device beside the tests (see start.sh).
gcc -shared -fPIC -o Melnovik/tests/Melnovik.Tests/bin/Debug/net48/libkernel32.so stubs/kernel32/kernel32.c
gcc -shared -fPIC -pthread -o Melnovik/tests/Melnovik.Tests/bin/Debug/net48/libwinmm.so stubs/winmm/winmm.c
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
set +e
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
  Melnovik/tests/Melnovik.Tests/bin/Debug/net48/Melnovik.Tests.dll \
  PelnoVan/tests/PelnoVan.Tests/bin/Debug/net48/PelnoVan.Tests.dll -noshadow 2>&1 | tee /tmp/xunit.out
rc=${PIPESTATUS[0]}
sum() { grep -E "Total: +[0-9]+" /tmp/xunit.out | grep -oE "$1: +[0-9]+" | grep -oE "[0-9]+" | awk '{s+=$1} END {print s+0}'; }
total=$(sum Total); failed=$(sum Failed); errors=$(sum Errors)
echo "$(( ${total:-0} - ${failed:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
exit $rc
