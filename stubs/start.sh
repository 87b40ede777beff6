#!/bin/bash
# Start script for the program with the device stand-in (a plain stand-in for the wireless base,
# its gauges, the BLE dongle and a USB X gauge; see stubs/device/Program.vb). It builds the
# LD_PRELOAD pty fix (stubs/ptyfix.c), the Notepad stand-in (stubs/notepad.c), the stand-in and, if
# not built, the program; makes a pseudo-terminal pair with socat, links the program's end as a
# serial port name Mono lists (default /dev/ttyUSB9, needs write access to /dev), starts the
# stand-in on the other end and then the program under Mono. Everything it started is stopped and
# removed once the program (and any instance its restart started) has ended.
#
#   stubs/start.sh [--mode all|base|ble|usb|gusb] [--port /dev/ttyUSB9]
#   stubs/start.sh --device-only [--mode ...] [--port ...]
#       starts only the device and prints PORT=, CONTROL=, PRELOAD=, LOG= lines, then stays until
#       killed (TERM/INT); tests use it to reach the same pieces.
# Control lines for the stand-in (push SG, push 200, xread, conn 1, ...) go to the CONTROL FIFO:
#   echo "push SG" > "$CONTROL"
set -e
STUBS="$(cd "$(dirname "$0")" && pwd)"
ROOT="$(dirname "$STUBS")"
MODE=all
PORT=/dev/ttyUSB9
DEVICE_ONLY=0
while [ $# -gt 0 ]; do
    case "$1" in
        --device-only) DEVICE_ONLY=1 ;;
        --mode) MODE="$2"; shift ;;
        --port) PORT="$2"; shift ;;
        *) echo "unknown argument $1" >&2; exit 2 ;;
    esac
    shift
done

log() { [ $DEVICE_ONLY = 1 ] && echo "$@" >&2 || echo "$@"; }

# The pty fix.
SO="$STUBS/ptyfix.so"
if [ ! -f "$SO" ] || [ "$STUBS/ptyfix.c" -nt "$SO" ]; then
    gcc -shared -fPIC -o "$SO" "$STUBS/ptyfix.c" -ldl
fi
# The Notepad stand-in that the G-Force models export starts.
if [ ! -f "$STUBS/notepad.exe" ] || [ "$STUBS/notepad.c" -nt "$STUBS/notepad.exe" ]; then
    gcc -o "$STUBS/notepad.exe" "$STUBS/notepad.c"
fi
export PATH="$STUBS:$PATH"

# The stand-in.
DEV_EXE="$STUBS/device/bin/Debug/net48/DeviceStandIn.exe"
if [ ! -f "$DEV_EXE" ] || [ "$STUBS/device/Program.vb" -nt "$DEV_EXE" ]; then
    log "building the device stand-in"
    dotnet build "$STUBS/device/DeviceStandIn.vbproj" -nologo -v q >&2
fi

# The program.
APP_EXE="$ROOT/WirelessUtility/src/bin/Debug/net48/WirelessUtility.exe"
if [ $DEVICE_ONLY = 0 ] && [ ! -f "$APP_EXE" ]; then
    log "building the program"
    dotnet build "$ROOT/WirelessUtility/src/WirelessUtility.vbproj" -nologo -v q >&2
fi

RUN="$(mktemp -d /tmp/wu-device.XXXXXX)"
SOCAT_PID=
DEV_PID=
cleanup() {
    trap - EXIT INT TERM
    [ -n "$DEV_PID" ] && kill "$DEV_PID" 2>/dev/null || true
    [ -n "$SOCAT_PID" ] && kill "$SOCAT_PID" 2>/dev/null || true
    [ -n "$DEV_PID" ] && wait "$DEV_PID" 2>/dev/null || true
    [ -n "$SOCAT_PID" ] && wait "$SOCAT_PID" 2>/dev/null || true
    [ -L "$PORT" ] && rm -f "$PORT"
    rm -rf "$RUN"
}
trap cleanup EXIT
trap 'exit 130' INT TERM

if [ -e "$PORT" ] && [ ! -L "$PORT" ]; then
    echo "$PORT exists and is not a link; choose another with --port" >&2
    exit 1
fi
rm -f "$PORT"
socat PTY,raw,echo=0,link="$RUN/device" PTY,raw,echo=0,link="$PORT" 2>"$RUN/socat.log" &
SOCAT_PID=$!
for i in $(seq 50); do [ -e "$RUN/device" ] && [ -e "$PORT" ] && break; sleep 0.1; done
if [ ! -e "$PORT" ]; then echo "socat could not make $PORT" >&2; cat "$RUN/socat.log" >&2; exit 1; fi

mkfifo "$RUN/control"
mono "$DEV_EXE" "$(readlink -f "$RUN/device")" --mode "$MODE" --control "$RUN/control" >"$RUN/device.log" 2>&1 &
DEV_PID=$!
sleep 0.5

if [ $DEVICE_ONLY = 1 ]; then
    echo "PORT=$PORT"
    echo "CONTROL=$RUN/control"
    echo "PRELOAD=$SO"
    echo "LOG=$RUN/device.log"
    # Stay until killed (TERM/INT); cleanup then stops the stand-in and socat.
    wait "$DEV_PID" || true
    exit 0
fi

log "device stand-in on $PORT (mode $MODE); control: echo 'push SG' > $RUN/control; log: $RUN/device.log"
cd "$(dirname "$APP_EXE")"
# The program's folders are Windows paths ("C:\ProgramData\..."); under MONO_IOMAP they are relative to here.
mkdir -p "C:/ProgramData/EVDARIA Corporation/WU Setup Files" "C:/ProgramData/EVDARIA Corporation/GForce Settings"
# The program's restart starts a new instance and exits; the device stays until the last one ends.
export APP_EXE
APP_RUN='mono "$APP_EXE" || true; while pgrep -f -- "$APP_EXE" >/dev/null; do sleep 1; done'
if [ -z "$DISPLAY" ]; then
    MONO_IOMAP=all LD_PRELOAD="$SO" xvfb-run -a -s "-screen 0 1600x1000x24" bash -c "$APP_RUN" || true
else
    MONO_IOMAP=all LD_PRELOAD="$SO" bash -c "$APP_RUN" || true
fi
