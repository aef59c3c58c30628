#!/bin/sh
# Builds CommPort and starts it under Mono with the stand-ins from stubs/: libkernel32.so beside the program,
# the pty shim preloaded, the virtual cable (stubs/cable) from /tmp/ttyCommPort to /tmp/ttyDevice, and the
# program run through SerialEvents.exe, which raises the serial port events that Mono never raises.
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
out=$PWD/src/bin/Debug/net48
stubs/cable &
cable=$!
status=0
LD_PRELOAD=$out/libptyshim.so mono stubs/bin/Debug/net48/SerialEvents.exe "$out/CommPort.exe" || status=$?
kill $cable
exit $status
