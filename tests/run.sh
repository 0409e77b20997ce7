#!/usr/bin/env bash
# Builds the program, the stand-in radio, the pty shim and the tests, then runs every test under
# Mono and Xvfb, bounded so that a dialog left open cannot hang the run.
set -euo pipefail
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build stubs/RadioStandIn -nologo -v q
dotnet build tests -nologo -v q
cd tests/bin/Debug/net48
MONO_IOMAP=all LD_PRELOAD="$OLDPWD/stubs/ptyshim.so" timeout 1500 xvfb-run -a mono xunit.console.exe JALRADOR.Tests.dll -appdomains denied -parallel none
