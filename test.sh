#!/usr/bin/env bash
# Builds everything and runs all tests: the Visual Basic program's tests under Mono and Xvfb over
# the device stand-ins (started here), then the SMS gateway client's tests.
cd "$(dirname "$0")"
dir=/tmp/alarm-devices
bash stubs/start-devices.sh "$dir" || exit 1
trap 'kill $(cat "$dir/pids") 2>/dev/null' EXIT
dotnet build examples/SmsProExample || exit 1
log=$(mktemp)
xvfb-run -a env MONO_IOMAP=all LD_PRELOAD="$dir/ptyioctl.so" ALARM_DEVICES="$dir" dotnet test tests/App.Tests 2>&1 | tee "$log"
a=${PIPESTATUS[0]}
dotnet test tests/SmsPro.Tests 2>&1 | tee -a "$log"
b=${PIPESTATUS[0]}
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
echo "$passed passed, $failed failed"
[ "$a" = 0 ] && [ "$b" = 0 ]
