#!/usr/bin/env bash
# Serial line for runs and tests (stand-in glue, not product code): makes a pty pair with socat,
# the program's end linked as /dev/ttyS<N> (N = $SERIAL_LINE_PORT, default 9, so the program
# opens "COM9"), starts the device stand-in (stubs/DeviceStandIn) on the other end with the
# devices in $STANDIN_DEVICES, runs the given command with the LD_PRELOAD shim (ptyshim.c, which
# lets Mono's SerialPort open a pty) and MONO_IOMAP=all, then stops socat and the stand-in and
# exits with the command's exit code.
#   bash stubs/serial-line/run.sh <command...>
# Env: STANDIN_DEVICES  "Type:address,..." (default below; Galtatro frames always go to address 1)
#      STANDIN_DATA     data-file folder (default stubs/DeviceStandIn/data)
#      STANDIN_LOG      stand-in's log of every frame (default <temp dir>/standin.log, kept when set)
set -u
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
root="$(cd "$here/../.." && pwd)"
[ $# -gt 0 ] || { echo "usage: bash stubs/serial-line/run.sh <command...>" >&2; exit 2; }

port="${SERIAL_LINE_PORT:-9}"
link="/dev/ttyS$port"
devices="${STANDIN_DEVICES:-Galtatro:1,CPA:2,P510:3,R1011:4,P47:5,MCU:6}"
data="${STANDIN_DATA:-$root/stubs/DeviceStandIn/data}"
tmp="$(mktemp -d /tmp/serial-line.XXXXXX)"
log="${STANDIN_LOG:-$tmp/standin.log}"
dev_end="$tmp/ttyDEV"
socat_pid=""; standin_pid=""

cleanup() {
  [ -n "$standin_pid" ] && kill "$standin_pid" 2>/dev/null
  [ -n "$socat_pid" ] && kill "$socat_pid" 2>/dev/null
  wait 2>/dev/null
  rm -rf "$tmp"
}
trap cleanup EXIT

# One line per port at a time: a second run on the same port waits here for the first to end.
exec 8>"/tmp/serial-line-ttyS$port.lock"
flock 8
gcc -shared -fPIC -O2 -o "$tmp/ptyshim.so" "$here/ptyshim.c" -ldl || exit 1

exe="$root/stubs/DeviceStandIn/bin/Debug/DeviceStandIn.exe"
if [ ! -f "$exe" ] || [ -n "$(find "$root/stubs/DeviceStandIn" -name '*.vb*' -newer "$exe" -not -path '*/obj/*' | head -1)" ]; then
  dotnet build "$root/stubs/DeviceStandIn/DeviceStandIn.vbproj" -nologo -v q >"$tmp/build.log" 2>&1 || { cat "$tmp/build.log" >&2; exit 1; }
fi

if [ -e "$link" ] && [ ! -L "$link" ]; then echo "run.sh: $link exists and is not a link; set SERIAL_LINE_PORT" >&2; exit 1; fi
socat pty,raw,echo=0,link="$link" pty,raw,echo=0,link="$dev_end" 2>"$tmp/socat.log" 8>&- &
socat_pid=$!
for _ in $(seq 50); do [ -e "$link" ] && [ -e "$dev_end" ] && break; sleep 0.1; done
[ -e "$dev_end" ] || { echo "run.sh: socat made no pty pair" >&2; cat "$tmp/socat.log" >&2; exit 1; }

mono "$exe" "$dev_end" "$devices" "$data" >"$log" 2>&1 8>&- &
standin_pid=$!
for _ in $(seq 150); do grep -q "listening on" "$log" 2>/dev/null && break; kill -0 "$standin_pid" 2>/dev/null || break; sleep 0.1; done
grep -q "listening on" "$log" 2>/dev/null || { echo "run.sh: device stand-in did not start" >&2; cat "$log" >&2; exit 1; }

LD_PRELOAD="$tmp/ptyshim.so${LD_PRELOAD:+:$LD_PRELOAD}" MONO_IOMAP=all "$@" 8>&-
rc=$?
exit $rc
