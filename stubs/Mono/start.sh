#!/bin/bash
# Starts LogicPaint under Mono with the platform shim (shim.c) preloaded; Xvfb when there is no display.
# Usage: bash stubs/Mono/start.sh [project file]   (run from anywhere; the program's working folder is its bin folder)
set -e
ROOT="$(cd "$(dirname "$0")/../.." && pwd)"
BIN="$ROOT/src/bin/Debug/net48"
[ -f "$BIN/LogicPaint.exe" ] || dotnet build "$ROOT/src/LogicPaint.vbproj" -nologo -v q
[ "$ROOT/stubs/Mono/shim.c" -nt "$BIN/shim.so" ] && gcc -shared -fPIC -O2 -o "$BIN/shim.so" "$ROOT/stubs/Mono/shim.c" -ldl
cd "$BIN"
export MONO_IOMAP=all LANG=it_IT.ISO-8859-1 LD_PRELOAD="$BIN/shim.so"
set -- mono LogicPaint.exe "$@"
[ -z "${DISPLAY:-}" ] && set -- xvfb-run -a -s "-screen 0 1280x1024x24" "$@"
exec "$@"
