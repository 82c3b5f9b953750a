#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono on an Xvfb screen,
# with socat's pty pair for the stand-in unit (/dev/ttyUSB0 and /tmp/purger-unit; root is needed
# for the link in /dev). The saved settings go to a registry of the run's own.
set -e
cd "$(dirname "$0")/.."
dotnet build tests -nologo -v q
dotnet build stubs/PurgerUnit -nologo -v q
gcc -shared -fPIC -o stubs/serialadapter.so stubs/serialadapter.c -ldl
runner="$(dotnet nuget locals global-packages --list | sed 's/^[^/]*//')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
scratch=$(mktemp -d)
Xvfb :97 -screen 0 1280x900x24 >/dev/null 2>&1 &
xvfb_pid=$!
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=/tmp/purger-unit &
socat_pid=$!
trap 'kill $xvfb_pid $socat_pid 2>/dev/null; rm -rf "$scratch"' EXIT
while [ ! -e /tmp/purger-unit ]; do sleep 0.1; done
status=0
HOME="$scratch" DISPLAY=:97 LD_PRELOAD="$PWD/stubs/serialadapter.so" \
    mono "$runner" tests/bin/Debug/net48/PurgerInterfaceTests.dll -parallel none -xml "$scratch/results.xml" "$@" || status=$?
# The closing line in the plain form: passed and failed counts.
python3 - "$scratch/results.xml" <<'PY' || true
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors'))} failed" + (f", {a.get('skipped')} skipped" if a.get('skipped') != "0" else ""))
PY
exit $status
