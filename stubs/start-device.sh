#!/usr/bin/env bash
# Starts the junction box stand-in: socat makes a pseudo-terminal pair, PORT for PWIN02 and
# PORT.dev for the stand-in, which runs under mono with the serial shim (serial/ptyshim.c).
# Usage: stubs/start-device.sh [MODEL [RELEASE]]
# Settings: JBOX_PORT (default /tmp/ttyJBOX), JBOX_INPUT (the mV/V of each channel, one a line;
# default /tmp/jbox-input.txt). Needs the stand-in built (dotnet build stubs/JBoxDevice).
set -eu
here=$(cd "$(dirname "$0")" && pwd)
port=${JBOX_PORT:-/tmp/ttyJBOX}
input=${JBOX_INPUT:-/tmp/jbox-input.txt}
[ -f "$here/serial/ptyshim.so" ] || gcc -shared -fPIC -O2 -o "$here/serial/ptyshim.so" "$here/serial/ptyshim.c" -ldl
[ -f "$input" ] || printf '0.5\n1.0\n1.5\n2.0\n' > "$input"
socat pty,raw,echo=0,link="$port" pty,raw,echo=0,link="$port.dev" &
socat_pid=$!
trap 'kill $socat_pid 2>/dev/null' EXIT
while [ ! -e "$port.dev" ]; do sleep 0.1; done
LD_PRELOAD="$here/serial/ptyshim.so" mono "$here/JBoxDevice/bin/Debug/net48/JBoxDevice.exe" "$port.dev" "$input" "$@"
