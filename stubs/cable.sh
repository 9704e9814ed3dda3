#!/bin/sh
# stubs/cable.sh - the serial cable between PrileNo and the drive stand-in (stubs/drive), for
# development and tests on Linux under Mono. Must run as root (the links go in /dev).
#
#   stubs/cable.sh start    build the stand-in if needed, make two socat pty pairs whose program
#                           ends are /dev/ttyACM0 (Modbus) and /dev/ttyACM1 (CAN), start the
#                           stand-in on the other ends, write the Mono config and print the exports
#   stubs/cable.sh stop     stop the stand-in and socat, remove the links
#   stubs/cable.sh status   show what runs; the stand-in's log is $PRILENO_CABLE_DIR/drive.log
#
# Settings (environment):
#   PRILENO_NODES        node ids of the drives on the bus, comma separated  (default 1)
#   PRILENO_MODBUS_PORT  program end of the Modbus pair                      (default /dev/ttyACM0)
#   PRILENO_CAN_PORT     program end of the CAN pair                         (default /dev/ttyACM1)
#   PRILENO_CABLE_DIR    pid files, stand-in ends, logs                      (default /tmp/prileno-cable)
#   PRILENO_MONO_CONFIG  Mono config written here                            (default /tmp/prileno-mono.config)
#
# The Mono config is /etc/mono/config plus one dllmap before its MonoPosixHelper line, so that Mono
# 6.8's SerialPort can open a pty (its set_signal / set_attributes ioctls fail on a pty). Start the
# program with  MONO_CONFIG=/tmp/prileno-mono.config MONO_IOMAP=all mono PrileNo.exe

set -e
HERE=$(cd "$(dirname "$0")" && pwd)
NODES=${PRILENO_NODES:-1}
MODBUS_PORT=${PRILENO_MODBUS_PORT:-/dev/ttyACM0}
CAN_PORT=${PRILENO_CAN_PORT:-/dev/ttyACM1}
DIR=${PRILENO_CABLE_DIR:-/tmp/prileno-cable}
MONO_CFG=${PRILENO_MONO_CONFIG:-/tmp/prileno-mono.config}
EXE=$HERE/drive/bin/Release/net48/Drive.exe

alive() { [ -f "$DIR/$1.pid" ] && kill -0 "$(cat "$DIR/$1.pid")" 2>/dev/null; }

stop_one() {
    if alive "$1"; then kill "$(cat "$DIR/$1.pid")"; fi
    rm -f "$DIR/$1.pid"
}

exports() {
    echo "export MONO_CONFIG=$MONO_CFG"
    echo "export MONO_IOMAP=all"
}

case "$1" in
start)
    [ "$(id -u)" = 0 ] || { echo "cable.sh: must run as root" >&2; exit 1; }
    if alive drive; then echo "cable.sh: already running (cable.sh stop first)" >&2; exports; exit 0; fi
    mkdir -p "$DIR"
    # Build only when the exe is missing or older than a source.
    if [ ! -f "$EXE" ] || [ -n "$(find "$HERE/drive" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$EXE")" ]; then
        dotnet build -c Release "$HERE/drive/Drive.vbproj" >"$DIR/build.log" 2>&1 ||
            { cat "$DIR/build.log" >&2; exit 1; }
    fi
    for side in modbus can; do
        [ $side = modbus ] && port=$MODBUS_PORT || port=$CAN_PORT
        rm -f "$port" "$DIR/$side"
        socat -d -d "pty,raw,echo=0,link=$port" "pty,raw,echo=0,link=$DIR/$side" >"$DIR/socat-$side.log" 2>&1 &
        echo $! >"$DIR/socat-$side.pid"
    done
    i=0
    until [ -e "$MODBUS_PORT" ] && [ -e "$CAN_PORT" ] && [ -e "$DIR/modbus" ] && [ -e "$DIR/can" ]; do
        i=$((i + 1)); [ $i -lt 50 ] || { echo "cable.sh: socat did not make the ptys" >&2; exit 1; }
        sleep 0.1
    done
    nohup mono "$EXE" --modbus "$DIR/modbus" --can "$DIR/can" --nodes "$NODES" >"$DIR/drive.log" 2>&1 &
    echo $! >"$DIR/drive.pid"
    sed '/<dllmap dll="MonoPosixHelper"/i\	<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/><dllentry dll="libc.so.6" name="set_attributes" target="getpid"/></dllmap>' \
        /etc/mono/config >"$MONO_CFG"
    i=0
    until grep -q " ready:" "$DIR/drive.log" 2>/dev/null; do
        i=$((i + 1))
        if [ $i -ge 100 ] || ! alive drive; then cat "$DIR/drive.log" >&2; echo "cable.sh: the stand-in did not start" >&2; exit 1; fi
        sleep 0.1
    done
    echo "# drive stand-in: nodes $NODES, Modbus $MODBUS_PORT, CAN $CAN_PORT, log $DIR/drive.log" >&2
    exports
    ;;
stop)
    stop_one drive
    stop_one socat-modbus
    stop_one socat-can
    rm -f "$MODBUS_PORT" "$CAN_PORT" "$DIR/modbus" "$DIR/can"
    ;;
status)
    for p in drive socat-modbus socat-can; do
        if alive $p; then echo "$p: running, pid $(cat "$DIR/$p.pid")"; else echo "$p: stopped"; fi
    done
    ;;
*)
    echo "usage: $0 start|stop|status" >&2; exit 2
    ;;
esac
