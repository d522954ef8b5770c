#!/usr/bin/env bash
# Builds and starts the program on the current display (headless: xvfb-run -a bash start.sh).
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj
sed 's|<dllmap dll="MonoPosixHelper" |<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>&|' /etc/mono/config > mono.config
export MONO_CONFIG="$PWD/mono.config" MONO_IOMAP=all
mono src/bin/Debug/net48/App.exe
