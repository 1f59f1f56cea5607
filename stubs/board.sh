#!/usr/bin/env bash
# Stand-in for the LCD board "digicontrol S": not the device, only a serial port that takes its
# commands. socat makes a pseudo-terminal at /dev/ttyUSB0, where Mono's SerialPort lists it, and
# writes every byte the program sends to it into $BOARD_LOG; each command is shown on stderr,
# a line each. A pty has no modem lines, so Mono's set_signal (DTR, RTS) is mapped to isatty
# through MONO_CONFIG. Runs the command it is given with the board attached, then stops it.
# Usage: bash stubs/board.sh COMMAND [ARG...]
set -u
dir=$(mktemp -d)
export BOARD_PORT=/dev/ttyUSB0 BOARD_LOG=$dir/board.log MONO_CONFIG=$dir/config
sed '/dll="MonoPosixHelper"/i <dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>' /etc/mono/config > "$MONO_CONFIG"
: > "$BOARD_LOG"
socat -u pty,link="$BOARD_PORT",rawer,ignoreeof OPEN:"$BOARD_LOG",append &
board=$!
tail -f -n +1 "$BOARD_LOG" > >(tr '\r' '\n' >&2) 2>/dev/null &
show=$!
trap 'kill $board $show 2>/dev/null; rm -rf "$dir"' EXIT
while [ ! -e "$BOARD_PORT" ]; do kill -0 $board || exit 1; sleep 0.1; done
"$@"
