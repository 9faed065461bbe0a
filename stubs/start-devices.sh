#!/usr/bin/env bash
# Starts the device stand-ins: socat pty pairs whose program ends are /dev/ttyUSB0 (the RS485
# alarm boards) and /dev/ttyUSB1 (the GSM modem), with stubs/Devices answering on the other ends,
# and builds the LD_PRELOAD library (ptyioctl.c) that the program needs on a pty.
# Usage: stubs/start-devices.sh [DIR]   (DIR, default /tmp/alarm-devices, holds board-state.txt,
# outbox.txt, ptyioctl.so and the socat pids). Stop with: kill $(cat DIR/pids)
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-/tmp/alarm-devices}
mkdir -p "$dir"
[ -f "$dir/pids" ] && kill $(cat "$dir/pids") 2>/dev/null || true
gcc -shared -fPIC -o "$dir/ptyioctl.so" "$here/ptyioctl.c" -ldl
dotnet build -nologo -v q "$here/Devices/Devices.csproj" -o "$dir/bin" >/dev/null
[ -f "$dir/board-state.txt" ] || echo "7 255 255" > "$dir/board-state.txt"
: > "$dir/outbox.txt"
socat pty,link=/dev/ttyUSB0,raw,echo=0 EXEC:"dotnet $dir/bin/Devices.dll board $dir/board-state.txt" &
echo $! > "$dir/pids"
socat pty,link=/dev/ttyUSB1,raw,echo=0 EXEC:"dotnet $dir/bin/Devices.dll modem $dir/outbox.txt" &
echo $! >> "$dir/pids"
sleep 1
echo "boards: /dev/ttyUSB0 (state file $dir/board-state.txt)"
echo "modem:  /dev/ttyUSB1 (outbox $dir/outbox.txt)"
echo "start the program with LD_PRELOAD=$dir/ptyioctl.so"
