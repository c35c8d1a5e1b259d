#!/usr/bin/env bash
# Stand-in for an FE5650A on serial port COM<n>: builds the oscillator stand-in and the preload
# library beside this file, links COM<n> in the working directory to a pseudo-terminal that
# socat joins to the stand-in, runs the given command with the library preloaded, and then
# ends what it started. DEVICE_DIR tells the command the folder that holds the link.
# Usage: with-device.sh N COMMAND [ARG...]
set -eu
here=$(cd "$(dirname "$0")" && pwd)
port=COM$1
shift
dotnet build -nologo -v q -clp:NoSummary "$here/Oscillator.vbproj" -o "$here/bin" >&2
gcc -shared -fPIC -o "$here/bin/modemlines.so" "$here/modemlines.c" -ldl
socat PTY,link="$port",raw,echo=0 EXEC:"mono $here/bin/Oscillator.exe" &
socat_pid=$!
trap 'exec 3>&-; kill $socat_pid 2>/dev/null; rm -f "$port"' EXIT
for _ in $(seq 50); do [ -e "$port" ] && break; sleep 0.1; done
# Holding the line open keeps socat alive while the program disconnects and connects again.
exec 3<>"$port"
DEVICE_DIR="$PWD" LD_PRELOAD="$here/bin/modemlines.so" "$@"
