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
# picks a free number itself (-displayfd): xvfb-run -a, run twice at once, can hand both the same one.
# Its cookie is ours (as xvfb-run does); the server takes every cookie in the file, whatever its number.
export XAUTHORITY="$OUT/auth"
COOKIE="$(mcookie)"
xauth -q add :0 . "$COOKIE"
for try in 1 2 3; do
  rm -f "$OUT/display" "$OUT/r.xml"
  Xvfb -displayfd 3 -auth "$XAUTHORITY" -screen 0 1366x768x24 -nolisten tcp 3>"$OUT/display" 2>"$OUT/xvfb.log" &
  XVFB=$!
  for _ in $(seq 100); do [ -s "$OUT/display" ] && break; sleep 0.1; done
  N="$(head -1 "$OUT/display")"
  xauth -q add ":$N" . "$COOKIE"
  DISPLAY=":$N" timeout 2400 mono "$RUNNER" tests/bin/Debug/net48/Tests.dll -noappdomain -xml "$OUT/r.xml"
  rc=$?
  kill $XVFB
  # A display that could not be opened fails every screen test: say what Xvfb said, and run them again.
  grep -q "Could not open display" "$OUT/r.xml" 2>/dev/null || break
  echo "build.sh: display :$N could not be opened (try $try of 3); Xvfb said:" >&2
  cat "$OUT/xvfb.log" >&2
done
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
