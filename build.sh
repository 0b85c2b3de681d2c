#!/usr/bin/env bash
# Builds every project in the solution and runs the tests under Mono (inside Xvfb, for the forms).
set -e
cd "$(dirname "$0")"
dotnet build PelveRia.slnx -nologo -v q
cc -shared -fPIC -o stubs/user32/libuser32.so stubs/user32/user32.c
export MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/stubs/user32${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
set +e
xvfb-run -a mono "$runner" tests/PelveRia.Tests/bin/Debug/net48/PelveRia.Tests.dll -parallel none -noshadow | tee /tmp/pelveria-tests.log
status=${PIPESTATUS[0]}
set -e
total=$(grep -oE 'Total: [0-9]+' /tmp/pelveria-tests.log | tail -1 | grep -oE '[0-9]+')
failed=$(grep -oE 'Failed: [0-9]+' /tmp/pelveria-tests.log | tail -1 | grep -oE '[0-9]+')
errors=$(grep -oE 'Errors: [0-9]+' /tmp/pelveria-tests.log | tail -1 | grep -oE '[0-9]+')
skipped=$(grep -oE 'Skipped: [0-9]+' /tmp/pelveria-tests.log | tail -1 | grep -oE '[0-9]+')
failed=$(( ${failed:-0} + ${errors:-0} ))
echo "$(( ${total:-0} - failed - ${skipped:-0} )) passed, $failed failed"
exit $status
