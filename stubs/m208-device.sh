#!/usr/bin/env bash
# Starts and stops the stand-in for the M208 amplifier (a device that can't be had here):
# stubs/M208Device (VB, run under mono) on one end of a socat pty pair, the other end linked at
# $M208_PORT (default /dev/ttyS_COM1), where the program and the library open it as their serial
# port. Also builds the LD_PRELOAD pty shim (stubs/ptyshim.c, a stand-in for a real RS-232 port)
# that lets Mono's SerialPort open that pty at 7E1.
#
#   stubs/m208-device.sh start [SERIAL ...]  start (serials from the arguments, else $M208_SERIALS,
#                                            else 123456 234567); prints the port
#   stubs/m208-device.sh stop                stop everything started for $M208_PORT
#   stubs/m208-device.sh run CMD [ARGS...]   start, run CMD with M208_PORT and LD_PRELOAD, stop;
#                                            exits with CMD's status
#   stubs/m208-device.sh preload             build the shim if needed and print its path
set -euo pipefail
STUBS="$(cd "$(dirname "$0")" && pwd)"
export M208_PORT="${M208_PORT:-/dev/ttyS_COM1}"
RUN="/tmp/m208-device-$(basename "$M208_PORT")"
SHIM="$STUBS/bin/ptyshim.so"

preload() {
    if [ ! -f "$SHIM" ] || [ "$STUBS/ptyshim.c" -nt "$SHIM" ]; then
        mkdir -p "$STUBS/bin"
        gcc -shared -fPIC -o "$SHIM" "$STUBS/ptyshim.c" -ldl
    fi
    echo "$SHIM"
}

stop() {
    local name pid
    for name in device holder socat; do
        if [ -f "$RUN/$name.pid" ]; then
            pid="$(cat "$RUN/$name.pid")"
            kill "$pid" 2>/dev/null || true
            for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
            rm -f "$RUN/$name.pid"
        fi
    done
    [ -L "$M208_PORT" ] && rm -f "$M208_PORT"
    rm -f "$RUN/device-port"
}

start() {
    case "$M208_PORT" in /dev/ttyS*COM*) ;; *) echo "M208_PORT must start with /dev/ttyS and contain COM" >&2; exit 2;; esac
    local serials=("$@")
    [ ${#serials[@]} -gt 0 ] || read -r -a serials <<< "${M208_SERIALS:-123456 234567}"
    stop
    mkdir -p "$RUN"
    preload > /dev/null
    local exe="$STUBS/M208Device/bin/Debug/net48/M208Device.exe"
    # Every restart of the stand-in would otherwise rebuild it: build only when the sources are newer.
    if [ ! -f "$exe" ] || [ -n "$(find "$STUBS/M208Device" -maxdepth 1 -newer "$exe" -name 'M208Device.*')" ]; then
        dotnet build "$STUBS/M208Device/M208Device.vbproj" -nologo -v q -clp:ErrorsOnly > "$RUN/build.log" 2>&1 \
            || { cat "$RUN/build.log" >&2; exit 1; }
    fi
    # Run a copy, so that a later build of the solution never rewrites the running program.
    cp "$exe" "$RUN/"
    socat PTY,link="$M208_PORT",raw,echo=0 PTY,link="$RUN/device-port",raw,echo=0 > "$RUN/socat.log" 2>&1 &
    echo $! > "$RUN/socat.pid"
    for _ in $(seq 50); do [ -e "$M208_PORT" ] && [ -e "$RUN/device-port" ] && break; sleep 0.1; done
    [ -e "$M208_PORT" ] || { echo "socat did not create $M208_PORT" >&2; cat "$RUN/socat.log" >&2; stop; exit 1; }
    # The library opens and closes the port on every call; this open fd keeps the pty alive between calls.
    sleep infinity <> "$M208_PORT" > /dev/null 2>&1 &
    echo $! > "$RUN/holder.pid"
    mono "$RUN/M208Device.exe" "$RUN/device-port" "${serials[@]}" > "$RUN/device.log" 2>&1 &
    echo $! > "$RUN/device.pid"
    # Ready when the first device answers its serial number (or BUSY) on the program's side.
    local answer=""
    exec 3<> "$M208_PORT"
    printf '#08N\r' >&3
    IFS= read -r -t 20 answer <&3 || true
    exec 3>&-
    if ! [[ "$answer" =~ ^([0-9]+|BUSY)$'\r'$ ]]; then
        echo "the M208 stand-in did not answer (got '$answer')" >&2
        cat "$RUN/device.log" >&2
        stop
        exit 1
    fi
    echo "$M208_PORT"
}

case "${1:-}" in
    start) shift; start "$@" ;;
    stop) stop ;;
    preload) preload ;;
    run)
        shift
        [ $# -gt 0 ] || { echo "usage: $0 run CMD [ARGS...]" >&2; exit 2; }
        trap stop EXIT
        trap 'exit 130' INT TERM
        start > /dev/null
        status=0
        LD_PRELOAD="$(preload)" "$@" || status=$?
        exit $status ;;
    *) echo "usage: $0 start [SERIAL ...] | stop | run CMD [ARGS...] | preload" >&2; exit 2 ;;
esac
