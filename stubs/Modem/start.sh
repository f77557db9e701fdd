#!/bin/bash
# Stand-in for a modem: links <dir>/COM<n> to a pseudo-terminal whose other end is Modem.exe (stdin/stdout);
# after CONNECT the modem relays to the terminal stand-in on 127.0.0.1:<terminal-port>. Usage: start.sh <dir> <n> <terminal-port>
set -e
here=$(cd "$(dirname "$0")" && pwd)
[ "$here/bin/Modem.exe" -nt "$here/Modem.vb" ] || dotnet build "$here/Modem.vbproj" -nologo -v q -o "$here/bin" >&2
exec socat pty,link="$1/COM$2",raw,echo=0 EXEC:"mono $here/bin/Modem.exe $3"
