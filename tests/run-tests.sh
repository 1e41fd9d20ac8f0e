#!/usr/bin/env bash
# Builds PWIN02, the stand-ins and the tests, starts the junction box stand-in (P35001, and a
# PDT411 on a second port), a port with nothing behind it, and runs the tests under mono on a
# virtual display. Arguments go to the xunit console runner (e.g. -method NAME).
set -eu
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
dotnet build tests/PWIN02.Tests.vbproj -nologo -v quiet
work=$(mktemp -d)
export JBOX_PORT=$work/ttyJBOX JBOX_PDT411_PORT=$work/ttyPDT411 JBOX_SILENT_PORT=$work/ttySILENT JBOX_INPUT=$work/input.txt
printf '0.5\n1.0\n1.5\n2.0\n' > "$JBOX_INPUT"
stubs/start-device.sh > "$work/device.log" 2>&1 &
device=$!
while [ ! -e "$JBOX_PORT.dev" ]; do sleep 0.2; done
JBOX_PORT=$JBOX_PDT411_PORT stubs/start-device.sh PDT411 3 > "$work/pdt411.log" 2>&1 &
other=$!
socat pty,raw,echo=0,link="$JBOX_SILENT_PORT" pty,raw,echo=0,link="$JBOX_SILENT_PORT.dev" &
silent=$!
trap 'kill $silent; pkill -P $device; pkill -P $other; rm -rf "$work"' EXIT
while [ ! -e "$JBOX_PDT411_PORT.dev" ] || [ ! -e "$JBOX_SILENT_PORT" ]; do sleep 0.2; done
cd tests/bin/Debug/net48
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" env MONO_IOMAP=all LD_PRELOAD="$root/stubs/serial/ptyshim.so" \
    mono xunit.console.exe PWIN02.Tests.dll -parallel none -noappdomain "$@" | tee "$work/xunit.log"
status=${PIPESTATUS[0]}
summary=$(grep -E "Total: [0-9]+" "$work/xunit.log" | tail -1)
number() { sed -E "s/.*$1: ([0-9]+).*/\1/" <<< "$summary"; }
echo "xunit: $(( $(number Total) - $(number Failed) - $(number Skipped) )) passed, $(number Failed) failed, $(number Skipped) skipped"
exit $status
