#!/usr/bin/env bash
# Starts the stand-in for the music device's Live Player, then runs the command given (the
# program, or the tests) with it, and stops it when that command ends.
#   LIVEPLAYER_PORT  the program's end of the serial line (default /dev/ttyUSB0, which Mono lists)
#   LIVEPLAYER_FILE  where the stand-in writes each song it takes (default ./liveplayer_song.bin)
# The line is a pseudo-terminal pair made with socat. modemlines.c, built here with gcc and
# loaded into the command with LD_PRELOAD, lets Mono's SerialPort.Open set the modem lines of a
# pseudo-terminal.
set -e
here=$(cd "$(dirname "$0")" && pwd)
export LIVEPLAYER_PORT=${LIVEPLAYER_PORT:-/dev/ttyUSB0}
export LIVEPLAYER_FILE=$(realpath -m "${LIVEPLAYER_FILE:-liveplayer_song.bin}")
work=$(mktemp -d)
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$work"' EXIT
gcc -shared -fPIC -O2 -o "$work/modemlines.so" "$here/modemlines.c" -ldl
dotnet build "$here/LivePlayer.vbproj" -nologo -v q -o "$work/bin" >/dev/null
socat pty,raw,echo=0,link="$LIVEPLAYER_PORT" pty,raw,echo=0,link="$work/device" &
while [ ! -e "$LIVEPLAYER_PORT" ] || [ ! -e "$work/device" ]; do sleep 0.1; done
mono "$work/bin/LivePlayer.exe" "$work/device" "$LIVEPLAYER_FILE" &
LD_PRELOAD="$work/modemlines.so${LD_PRELOAD:+:$LD_PRELOAD}" "$@"
