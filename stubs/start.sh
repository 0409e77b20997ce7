#!/bin/bash
# Starts the program with the stand-in radio (the project has no radio here): a socat pty pair,
# the stand-in on one end, the program on the other (/dev/ttyUSB9, shown in its COM list).
# Env: RADIO_IMAGE   the stand-in's memory image (default /tmp/jalrador-radio/radio.bin)
#      RADIO_PTY     the stand-in's end of the pair (default /tmp/jalrador-radio/radio-pty)
#      RADIO_PASSWORD  when set, written as ASCII at address 864 of the radio's memory
set -e
cd "$(dirname "$0")/.."
S=$PWD/stubs
IMG=${RADIO_IMAGE:-/tmp/jalrador-radio/radio.bin}
PTY=${RADIO_PTY:-/tmp/jalrador-radio/radio-pty}
mkdir -p "$(dirname "$IMG")" "$(dirname "$PTY")"
[ -f "$S/ptyshim.so" ] || gcc -shared -fPIC -o "$S/ptyshim.so" "$S/ptyshim.c" -ldl
[ -f "$S/RadioStandIn/bin/Debug/net48/RadioStandIn.exe" ] || dotnet build "$S/RadioStandIn"
[ -f src/bin/Debug/net48/JALRADOR.exe ] || dotnet build src
export MONO_IOMAP=all LD_PRELOAD=$S/ptyshim.so
rm -f "$PTY" "$PTY.log" /dev/ttyUSB9
socat pty,raw,echo=0,link="$PTY" pty,raw,echo=0,link=/dev/ttyUSB9 & SOCAT=$!
trap 'kill $RADIO $SOCAT 2>/dev/null; wait' EXIT
until [ -e "$PTY" ] && [ -e /dev/ttyUSB9 ]; do kill -0 $SOCAT; sleep 0.1; done
mono "$S/RadioStandIn/bin/Debug/net48/RadioStandIn.exe" "$PTY" "$IMG" ${RADIO_PASSWORD:+"$RADIO_PASSWORD"} > "$PTY.log" & RADIO=$!
until grep -qs ready "$PTY.log"; do kill -0 $RADIO; sleep 0.1; done
RUN=; [ -n "$DISPLAY" ] || RUN="xvfb-run -a"
$RUN mono src/bin/Debug/net48/JALRADOR.exe
