#!/bin/sh
# Builds the program and starts it from its output folder with its stand-in devices (README).
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
sh stubs/devices.sh src/bin/Debug
cd src/bin/Debug
MONO_IOMAP=all LD_PRELOAD="$PWD/serialpty.so" SCALE_DTR_LOG="$PWD/semafor.log" exec mono ScaleDORLEVIA.exe
