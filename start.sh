#!/bin/bash
# Builds and starts the program, under Xvfb where there is no display. With --device, the
# device stand-in (stubs/device.sh) runs beside it.
set -e
cd "$(dirname "$0")"
dotnet build src/HR820SW.vbproj -nologo -v q
mkdir -p stubs/bin && gcc -shared -fPIC -o stubs/bin/ptymodem.so stubs/ptymodem.c -ldl
if [ "$1" = --device ]; then
    bash stubs/device.sh & trap "kill $!" EXIT
    sleep 5
fi
run=(mono src/bin/Debug/net48/HR820SW.exe)
[ -n "$DISPLAY" ] || run=(xvfb-run -a -s "-screen 0 1920x1080x24" "${run[@]}")
LD_PRELOAD=$PWD/stubs/bin/ptymodem.so "${run[@]}"
