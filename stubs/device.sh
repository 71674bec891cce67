#!/bin/bash
# Starts the device stand-in (stubs/EncoderStandIn) behind a pseudo-terminal at /dev/ttyACM0,
# or at the path given, where the program's Connect finds it. Runs until stopped.
set -e
cd "$(dirname "$0")"
dotnet build EncoderStandIn/EncoderStandIn.vbproj -nologo -v q >/dev/null
exec socat PTY,link="${1:-/dev/ttyACM0}",raw,echo=0 EXEC:"mono $PWD/EncoderStandIn/bin/Debug/net48/EncoderStandIn.exe"
