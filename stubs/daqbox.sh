#!/usr/bin/env bash
# Starts the stand-in for the DAQ-1000 box (stubs/DaqBox) on a pseudo-terminal that Mono lists as a
# serial port: /dev/ttyUSB9, or the name in DAQBOX_PORT. It builds the native shim ptyshim.so that
# the program must load (LD_PRELOAD) to open that pty. The arguments are the box's bench inputs:
#   bash stubs/daqbox.sh AD1=1.2345 AD4=0.5 PI=5 PIN=16 PM=36 CMP=1.5 CMPEN=1
# Every command with its reply goes to the log in DAQBOX_LOG (stubs/daqbox.log by default).
# After "--", a command runs with the shim loaded while the box serves, and the box stops with it:
#   bash stubs/daqbox.sh AD1=1.2345 -- mono src/bin/Debug/net48/DAQ1000.exe
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${DAQBOX_PORT:-/dev/ttyUSB9}
log=${DAQBOX_LOG:-$here/daqbox.log}
box=$here/DaqBox/bin/Debug/net48/DaqBox.exe
[ "$here/ptyshim.so" -nt "$here/ptyshim.c" ] || gcc -shared -fPIC -O2 -o "$here/ptyshim.so" "$here/ptyshim.c" -ldl
[ -f "$box" ] || dotnet build "$here/DaqBox/DaqBox.vbproj" > /dev/null
inputs=()
while [ $# -gt 0 ] && [ "$1" != "--" ]; do inputs+=("$1"); shift; done
serve=("PTY,link=$port,raw,echo=0" "EXEC:mono $box ${inputs[*]} LOG=$log")
if [ "$1" != "--" ]; then
    exec socat "${serve[@]}"
fi
shift
socat "${serve[@]}" &
trap 'kill $! 2> /dev/null' EXIT
while [ ! -e "$port" ]; do sleep 0.1; done
LD_PRELOAD=$here/ptyshim.so "$@"
