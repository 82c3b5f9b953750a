#!/usr/bin/env bash
# Starts the program against the stand-in purger unit: socat makes a pseudo-terminal pair, the
# stand-in unit (stubs/PurgerUnit) plays the unit on one end, and the other end is linked at
# /dev/ttyUSB0 (root is needed for that link), where Find COM Ports lists it.
# Usage: bash start.sh [DATAFILE]   (the unit's data, stubs/unit.dat when none is given)
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
dotnet build stubs/PurgerUnit -nologo -v q
gcc -shared -fPIC -o stubs/serialadapter.so stubs/serialadapter.c -ldl
# The serial-adapter stand-in lets Mono's SerialPort open a pty.
export LD_PRELOAD="$PWD/stubs/serialadapter.so"
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=/tmp/purger-unit &
socat_pid=$!
trap 'kill $unit_pid $socat_pid 2>/dev/null' EXIT
while [ ! -e /tmp/purger-unit ]; do sleep 0.1; done
mono stubs/PurgerUnit/bin/Debug/net48/PurgerUnit.exe /tmp/purger-unit "${1:-stubs/unit.dat}" &
unit_pid=$!
mono src/bin/Debug/net48/RS485V300PurgerInterface.exe
