#!/usr/bin/env bash
# Builds the program and runs all tests under Xvfb, with the Mono configuration that lets a serial
# port open on a pseudo-terminal.
set -e
cd "$(dirname "$0")"
sed 's|<dllmap dll="MonoPosixHelper" |<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>&|' /etc/mono/config > mono.config
export MONO_CONFIG="$PWD/mono.config" MONO_IOMAP=all MSBUILDDISABLENODEREUSE=1
dotnet build tests/Tests.vbproj
xvfb-run -a dotnet test --no-build tests/Tests.vbproj
