#!/bin/sh
# Stand-in serial line: COM1 (and COM2) as pseudo-terminals joined to the device stand-in's TCP port.
# Usage: stubs/serial/serial.sh <program folder> <TCP port for COM1> [<TCP port for COM2>]
# Each line runs as one background process group; stop it with: kill -- -<pid printed>
set -e
[ $# -ge 2 ] || { echo "usage: $0 <program folder> <port for COM1> [<port for COM2>]" >&2; exit 2; }
here=$(cd "$(dirname "$0")" && pwd)
lib="$here/build/libmodemlines.so"
[ "$lib" -nt "$here/modemlines.c" ] || { mkdir -p "$here/build"; gcc -shared -fPIC -O2 -o "$lib" "$here/modemlines.c" -ldl; }
dir=$(cd "$1" && pwd)
shift
n=1
for port in "$@"; do
    rm -f "$dir/COM$n"
    # socat keeps the pty slave open itself, so the program may open and close COMn at will;
    # the inner loop (re)connects to the device whenever it is not up yet or drops.
    setsid socat PTY,link="$dir/COM$n",rawer \
        SYSTEM:"while true; do socat - TCP\:127.0.0.1\:$port 2>/dev/null; sleep 0.3; done",pipes \
        </dev/null >/dev/null 2>&1 &
    echo "COM$n -> 127.0.0.1:$port  pid $!"
    n=$((n + 1))
done
sleep 0.5
n=$((n - 1)); while [ $n -ge 1 ]; do
    [ -e "$dir/COM$n" ] || { echo "COM$n was not created" >&2; exit 1; }; n=$((n - 1))
done
echo "start the program with:"
echo "  cd '$dir' && LD_PRELOAD='$lib' MONO_IOMAP=all LC_ALL=en_US.ISO-8859-1 mono VelteRa.exe"
