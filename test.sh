#!/usr/bin/env bash
# Builds the program, the board's stand-in and ptyfix, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p "$HOME/Desktop"   # Mono's file dialog falls back to it
dotnet build stubs/Board/Board.vbproj
mkdir -p stubs/ptyfix/bin && gcc -shared -fPIC -o stubs/ptyfix/bin/ptyfix.so stubs/ptyfix/ptyfix.c -ldl
PATH="$PWD/stubs/vbnc:$PATH" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    env LD_PRELOAD="$PWD/stubs/ptyfix/bin/ptyfix.so" dotnet test tests/PCUtility.Tests.vbproj "$@"
