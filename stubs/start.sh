#!/usr/bin/env bash
# Starts RAINBOW+ against the device stand-in, for example:
#   bash stubs/start.sh 1=stubs/DeviceStandIn/samples/dkm409.txt 2=stubs/DeviceStandIn/samples/dk40.txt
# Assumes the program and the stand-in are built (dotnet build src/RAINBOWMultiDev.vbproj and
# stubs/DeviceStandIn/DeviceStandIn.vbproj). socat links /dev/ttyUSB0 (the program's end, listed by
# SerialPort.GetPortNames; making it needs root) to /tmp/rainbow-device, where the stand-in plays
# the slaves <address>=<register file>. socat and the stand-in stop when the program ends.
cd "$(dirname "$0")/.."
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=/tmp/rainbow-device & socat_pid=$!
trap 'kill $device_pid $socat_pid 2>/dev/null' EXIT
while [ ! -e /tmp/rainbow-device ] && kill -0 $socat_pid; do sleep 0.1; done
mono stubs/DeviceStandIn/bin/Debug/net48/DeviceStandIn.exe /tmp/rainbow-device "$@" & device_pid=$!
MONO_IOMAP=all mono src/bin/Debug/net48/RAINBOWMultiDev.exe
