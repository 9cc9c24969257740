#!/bin/sh
# Builds the program and its tests, starts the stand-in devices in the test folder, runs all tests.
set -e
cd "$(dirname "$0")"
dotnet build tests -nologo -v q
sh stubs/devices.sh tests/bin/Debug
cd tests/bin/Debug
rm -f dtr.log
MONO_IOMAP=all LD_PRELOAD="$PWD/serialpty.so" SCALE_DTR_LOG="$PWD/dtr.log" mono xunit.console.exe ScaleDORLEVIA.Tests.dll
