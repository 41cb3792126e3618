#!/usr/bin/env bash
# Builds the program, the tests and the pty shim, then runs the tests under Xvfb.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
mkdir -p "$root/stubs/out"
gcc -shared -fPIC -O2 -o "$root/stubs/out/ptyshim.so" "$root/stubs/ptyshim.c" -ldl
dotnet build "$root/tests/ObvaVex.Tests.vbproj" -nologo -v q
export MONO_IOMAP=all LD_PRELOAD="$root/stubs/out/ptyshim.so"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$root/tests/bin/Debug/net48/ObvaVex.Tests.exe" "$@"
