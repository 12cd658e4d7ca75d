#!/usr/bin/env bash
# Starts the DP60 Utility with the DP60 stand-in (stubs/DP60Device) serving COM3 beside DP60.exe,
# on the X display in $DISPLAY; the stand-in stops when the program closes.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -v q "$root/002_DP60/src/DP60.vbproj"
dotnet build -v q "$root/stubs/DP60Device/DP60Device.vbproj"
gcc -shared -fPIC -o "$root/stubs/ptyshim.so" "$root/stubs/ptyshim.c" -ldl
bin="$root/002_DP60/src/bin/Debug/net48"
export MONO_REGISTRY_PATH=$(mktemp -d) MONO_IOMAP=all
mono "$root/stubs/DP60Device/bin/Debug/net48/DP60Device.exe" "$bin" 3 &
device=$!
trap 'kill $device; rm -rf "$bin/COM3" "$MONO_REGISTRY_PATH"' EXIT
sleep 2
cd "$bin"
LD_PRELOAD="$root/stubs/ptyshim.so" mono DP60.exe
