#!/usr/bin/env bash
# Builds and starts the program on the current display (headless: xvfb-run -a bash start.sh), with
# the sensor stand-in answering on /dev/ttyUSB0 (object 36.5, sensor 24.0); needs root for that link.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj
dotnet build stubs/Sensor/Sensor.vbproj
sed 's|<dllmap dll="MonoPosixHelper" |<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>&|' /etc/mono/config > mono.config
export MONO_CONFIG="$PWD/mono.config" MONO_IOMAP=all
socat pty,raw,echo=0,link=/dev/ttyUSB0 EXEC:"mono $PWD/stubs/Sensor/bin/Debug/net48/Sensor.exe 36.5 24.0" &
sensor=$!
trap 'kill $sensor' EXIT
while [ ! -e /dev/ttyUSB0 ]; do sleep 0.1; done
mono src/bin/Debug/net48/App.exe
