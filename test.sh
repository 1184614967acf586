#!/usr/bin/env bash
# Builds everything (build.sh) and runs the tests on Mono, under xvfb-run where there is no display.
set -e
cd "$(dirname "$0")"
bash build.sh tests
export LD_PRELOAD=$PWD/stubs/bin/ptymodem.so MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
run=(mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/WindowsApplication1.Tests.dll "$@")
if [ -z "$DISPLAY" ]; then xvfb-run -a "${run[@]}"; else "${run[@]}"; fi
