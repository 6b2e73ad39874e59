#!/usr/bin/env bash
# Stand-in RS485 line and station: starts a socat pseudo-terminal pair (the program's end is
# /dev/ttyUSB485, the station's end /tmp/station485), the station stand-in on it, runs the given
# command with MONO_CONFIG set so that Mono can open the pty as a serial port, then stops both.
# Usage: stubs/station/line.sh COMMAND [ARGS...]   (Station.exe must be built first)
set -u
here=$(cd "$(dirname "$0")" && pwd)
config=$(mktemp)
# A pty has no modem lines: map MonoPosixHelper's set_signal (DTR/RTS) to libc's isatty.
awk '/<dllmap dll="MonoPosixHelper" target=/ && !done {
  print "<dllmap dll=\"MonoPosixHelper\" os=\"!windows\"><dllentry dll=\"libc.so.6\" name=\"set_signal\" target=\"isatty\"/></dllmap>"; done=1 }
  { print }' /etc/mono/config > "$config"
export MONO_CONFIG=$config
socat pty,raw,echo=0,link=/dev/ttyUSB485 pty,raw,echo=0,link=/tmp/station485 &
line=$!
trap 'kill $line $station 2>/dev/null; rm -f "$config"' EXIT
station=
for i in $(seq 50); do [ -e /tmp/station485 ] && [ -e /dev/ttyUSB485 ] && break; sleep 0.1; done
mono "$here/bin/Debug/net48/Station.exe" /tmp/station485 &
station=$!
pts=$(readlink -f /tmp/station485)
for i in $(seq 100); do ls -l /proc/$station/fd 2>/dev/null | grep -q " $pts\$" && break; sleep 0.1; done
"$@"
