#!/bin/bash
# Builds the program and its tests, then runs the tests under Mono (and Xvfb when there is no display).
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/LogicPaint.Tests.vbproj -nologo -v q || exit 1
gcc -shared -fPIC -O2 -o tests/bin/shim.so stubs/Mono/shim.c -ldl || exit 1
XML=$(mktemp --suffix=.xml /tmp/lp_tests.XXXXXX)
export MONO_IOMAP=all LANG=it_IT.ISO-8859-1 LD_PRELOAD="$PWD/tests/bin/shim.so"
set --; [ -z "${DISPLAY:-}" ] && set -- xvfb-run -a -s "-screen 0 1280x1024x24"
"$@" mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe "$PWD/tests/bin/Debug/net48/LogicPaint.Tests.exe" -noshadow -xml "$XML" | tee "${XML%.xml}.log"
rc=${PIPESTATUS[0]}
python3 - "$XML" <<'PY'
import xml.etree.ElementTree as E
import sys
a = E.parse(sys.argv[1]).getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed")
PY
exit $rc
