#!/bin/bash
# Stand-in terminal: builds the stand-in if needed, then runs it.
# Usage: bash stubs/Terminal/start.sh <port> <dir> [COM number=1] [model=KS_667 type=0667]
set -e
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$here/bin"
[ -z "$(find "$here" -maxdepth 1 -name '*.vb*' -newer "$here/bin/Terminal.exe" 2>/dev/null)" ] && [ -f "$here/bin/Terminal.exe" ] ||
  dotnet build "$here/Terminal.vbproj" -nologo -v q -o "$here/bin" >&2
exec mono "$here/bin/Terminal.exe" "$@"
