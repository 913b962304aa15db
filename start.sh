#!/usr/bin/env bash
# Starts PC Utility with the Simulator board's stand-in: builds it, links a socat
# pseudo-terminal pair's near end as COM3 in the program's folder, runs the board stand-in
# (stubs/Board) on the far end and the program on COM3's side, and ends both when the program exits.
set -e
here="$(cd "$(dirname "$0")" && pwd)"
board="$here/stubs/Board/bin/Debug/net48/Board.exe"
fix="$here/stubs/ptyfix/bin/ptyfix.so"
dotnet build -v q "$here/src/PCUtility.vbproj"
dotnet build -v q "$here/stubs/Board/Board.vbproj"
[ -f "$fix" ] || { mkdir -p "${fix%/*}" && gcc -shared -fPIC -o "$fix" "$here/stubs/ptyfix/ptyfix.c" -ldl; }
mkdir -p "$HOME/Desktop"   # Mono's file dialog falls back to it
cd "$here/src/bin/Debug/net48"
socat pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=board.pty & socat_pid=$!
trap 'kill $board_pid $socat_pid 2>/dev/null' EXIT
while [ ! -e COM3 ] || [ ! -e board.pty ]; do kill -0 $socat_pid; sleep 0.1; done
mono "$board" board.pty & board_pid=$!
PATH="$here/stubs/vbnc:$PATH" MONO_IOMAP=all LD_PRELOAD="$fix" mono PCUtility.exe "$@"
