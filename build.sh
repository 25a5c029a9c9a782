#!/usr/bin/env bash
# Builds the parts that compile and, with "test", runs the tests under a display.
#   bash build.sh          build
#   bash build.sh test     build, then run tests/ (prints "N passed, N failed" last)
set -euo pipefail
cd "$(dirname "$0")"
dotnet build JalviZa.slnx -nologo -v q -clp:ErrorsOnly
[ "${1:-}" = "test" ] || exit 0
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
OUT="$(mktemp -d)"
set +e
# Always under a display of its own: a DISPLAY inherited from the machine may name no server. Xvfb
# picks a free number itself (-displayfd). -noreset: Mono opens the display, closes it and opens it
# again; a server that resets when its last client leaves can drop that second connection, and then
# every screen test fails ("Could not open display"), the more often the busier the machine.
Xvfb -displayfd 3 -noreset -screen 0 1366x768x24 -nolisten tcp 3>"$OUT/display" 2>"$OUT/xvfb.log" &
XVFB=$!
for _ in $(seq 100); do [ -s "$OUT/display" ] && break; sleep 0.1; done
DISPLAY=":$(head -1 "$OUT/display")" timeout 2400 mono "$RUNNER" tests/bin/Debug/net48/Tests.dll -noappdomain -xml "$OUT/r.xml"
rc=$?
kill $XVFB
set -e
python3 - "$OUT/r.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    print('%s passed, %s failed' % (a.get('passed'), int(a.get('failed')) + int(a.get('errors') or 0)))
except Exception as e:
    print('0 passed, 1 failed'); sys.exit(1)
PY
exit $rc
