#!/bin/bash
# Builds and starts Renraro with the stand-ins of this folder: the serial device (a socat pty at
# /dev/ttyUSB0), the pty modem lines (LD_PRELOAD), and calc and notepad on PATH.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/../src/Renraro.vbproj" -nologo -v q
socat=$(bash "$here/serial-device.sh")
trap 'kill $socat' EXIT
cd "$here/../src/bin/Debug/net48"
PATH="$here:$PATH" MONO_IOMAP=all LD_PRELOAD="$here/libptyioctl.so" mono Renraro.exe "$@"
