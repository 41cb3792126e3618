#!/usr/bin/env bash
# Stand-in device for tests and tries: builds the pty shim and the illuminator stand-in, then
# plays one illuminator on a pseudo-terminal port until killed.
# Usage: stubs/start-device.sh [ID] [BAUD] [PORT]   (defaults: 1 38400 /dev/ttyUSB0)
# Start the program with LD_PRELOAD=stubs/out/ptyshim.so so that Mono can open the port.
set -e
here=$(cd "$(dirname "$0")" && pwd)
id=${1:-1}; baud=${2:-38400}; port=${3:-/dev/ttyUSB0}
mkdir -p "$here/out"
[ "$here/out/ptyshim.so" -nt "$here/ptyshim.c" ] || gcc -shared -fPIC -O2 -o "$here/out/ptyshim.so" "$here/ptyshim.c" -ldl
[ "$here/out/Illuminator.exe" -nt "$here/Illuminator/Illuminator.vb" ] || dotnet build "$here/Illuminator/Illuminator.vbproj" -o "$here/out" -nologo -v q >&2
exec socat PTY,link="$port",raw,echo=0,ignoreeof EXEC:"mono $here/out/Illuminator.exe $id $baud $port"
