#!/bin/bash
# Builds and starts the program with the ECU stand-in beside it on COM3 (its EEPROM is kept in
# stubs/Ecu/bin/eeprom.bin; arguments go to the stand-in, e.g. --eeprom FILE). Uses the DISPLAY it is given.
set -e
cd "$(dirname "$0")"
dotnet build src/M3EXP3.vbproj -nologo -v q
dotnet build stubs/Ecu/EcuStandIn.vbproj -nologo -v q
mono stubs/Ecu/bin/Debug/net48/EcuStandIn.exe --com 3 --eeprom stubs/Ecu/bin/eeprom.bin "$@" &
ecu=$!
trap 'kill $ecu' EXIT
cd src/bin/Debug/net48 && MONO_IOMAP=all mono M3EXP3.exe
