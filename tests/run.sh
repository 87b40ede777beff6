#!/bin/bash
# Builds every project of the solution and runs the tests under Mono and Xvfb, with the device stand-in's pty library.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build WirelessUtility.sln -nologo -v q
so="$PWD/stubs/ptyfix.so"
gcc -shared -fPIC -o "$so" stubs/ptyfix.c -ldl
gcc -o stubs/notepad.exe stubs/notepad.c
export LD_PRELOAD="$so" MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
xvfb-run -a -s "-screen 0 1800x1000x24" dotnet test tests/WirelessUtility.Tests.vbproj --no-build -nologo
