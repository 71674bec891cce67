#!/bin/bash
# Builds the program and its tests, then runs the tests under Xvfb with Mono.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/CamEditor.Tests.vbproj
mkdir -p stubs/bin && gcc -shared -fPIC -o stubs/bin/ptymodem.so stubs/ptymodem.c -ldl
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
LD_PRELOAD=$PWD/stubs/bin/ptymodem.so xvfb-run -a -s "-screen 0 1920x1080x24" mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/CamEditor.Tests.dll -parallel none "$@"
