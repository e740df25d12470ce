#!/usr/bin/env bash
# Builds the program and its tests and runs them under Xvfb; ends with "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -v q -nologo || exit 1
out=tests/bin/Debug/net48
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/* "$out"/
# the serial line stand-in's modem-line library (stubs/serial), for the serial jobs
mkdir -p stubs/serial/build
[ stubs/serial/build/libmodemlines.so -nt stubs/serial/modemlines.c ] || gcc -shared -fPIC -O2 -o stubs/serial/build/libmodemlines.so stubs/serial/modemlines.c -ldl
export MONO_IOMAP=all LC_ALL=en_US.ISO-8859-1
# the runner's log and the id of its mono process stay in the checkout (tests/bin, ignored by git)
log=$PWD/tests/bin/xunit.log pid=$PWD/tests/bin/xunit.pid
rm -f "$pid"
xvfb-run -a sh -c 'echo $$ > "$0"; exec "$@"' "$pid" env LD_PRELOAD="$PWD/stubs/serial/build/libmodemlines.so" mono --debug "$out"/xunit.console.exe "$out"/Tests.dll -noshadow -noappdomain "$@" > "$log" 2>&1 &
run=$!
# Mono at times hangs on its way out after the summary is printed: wait for the summary, not the exit.
for _ in $(seq 1800); do
  grep -q 'Total: [0-9]' "$log" && break
  kill -0 "$run" 2>/dev/null || break
  sleep 1
done
for _ in 1 2 3 4 5; do kill -0 "$run" 2>/dev/null && sleep 1; done
# still running: end that mono alone, by its id
kill -0 "$run" 2>/dev/null && [ -s "$pid" ] && kill -9 "$(cat "$pid")" 2>/dev/null
wait "$run" # xvfb-run then stops its Xvfb
grep -v '^ *at \|^$' "$log"
total=$(grep -o 'Total: [0-9]*' "$log" | tail -1 | grep -o '[0-9]*')
failed=$(grep -o 'Failed: [0-9]*' "$log" | tail -1 | grep -o '[0-9]*')
errors=$(grep -o 'Errors: [0-9]*' "$log" | tail -1 | grep -o '[0-9]*')
echo "$(( ${total:-0} - ${failed:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
[ -n "${total:-}" ] && [ "${failed:-1}" = 0 ] && [ "${errors:-1}" = 0 ]
