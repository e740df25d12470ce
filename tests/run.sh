#!/usr/bin/env bash
# Builds the program and its tests and runs them under Xvfb; ends with "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -v q -nologo || exit 1
out=tests/bin/Debug/net48
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/* "$out"/
export MONO_IOMAP=all LC_ALL=en_US.ISO-8859-1
xvfb-run -a mono "$out"/xunit.console.exe "$out"/Tests.dll -noshadow -noappdomain "$@" 2>&1 | tee /tmp/velte_tests.log
total=$(grep -o 'Total: [0-9]*' /tmp/velte_tests.log | tail -1 | grep -o '[0-9]*')
failed=$(grep -o 'Failed: [0-9]*' /tmp/velte_tests.log | tail -1 | grep -o '[0-9]*')
errors=$(grep -o 'Errors: [0-9]*' /tmp/velte_tests.log | tail -1 | grep -o '[0-9]*')
echo "$(( ${total:-0} - ${failed:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
[ -n "${total:-}" ] && [ "${failed:-1}" = 0 ] && [ "${errors:-1}" = 0 ]
