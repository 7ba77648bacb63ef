#!/bin/bash
# Part of the stand-in for the PSR-G01 unit: builds it and, unless it runs already, starts it in
# the background on a pty pair (socat) whose program side is /tmp/ttyPSR; UNIT_CODE gives it
# another device code. A command after it runs with the LD_PRELOAD library that lets Mono's
# SerialPort open the pty. The started processes' ids go to /tmp/ttyPSR.pids.
set -e
cd "$(dirname "$0")"
PORT=/tmp/ttyPSR
PIDS=$PORT.pids
mkdir -p bin
gcc -shared -fPIC -o bin/ptyioctl.so ptyioctl.c -ldl
export LD_PRELOAD=$PWD/bin/ptyioctl.so
if ! { [ -f $PIDS ] && kill -0 $(cat $PIDS) 2>/dev/null; }; then
    dotnet build unit -o bin/unit -nologo -v q >/dev/null
    socat pty,link=$PORT,raw,echo=0 pty,link=$PORT-unit,raw,echo=0 >/dev/null &
    echo $! > $PIDS
    while [ ! -e $PORT ] || [ ! -e $PORT-unit ]; do sleep 0.1; done
    # Holds the program side open, so that the link stays up between two runs of the program.
    sleep infinity 3<>$PORT >/dev/null &
    echo $! >> $PIDS
    mono bin/unit/Unit.exe $PORT-unit $UNIT_CODE >/dev/null &
    echo $! >> $PIDS
    until ls -l /proc/$!/fd 2>/dev/null | grep -q "$(readlink -f $PORT-unit)"; do sleep 0.1; done
fi
cd - >/dev/null
[ $# -eq 0 ] || exec "$@"
