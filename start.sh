#!/usr/bin/env bash
# Starts the stand-in balancer on $BALANCER_PORT (default /dev/ttyUSB0) and the program on Mono,
# under xvfb-run where there is no display. Arguments go to the stand-in (stubs/Balancer/Balancer.vb).
set -e
cd "$(dirname "$0")"
bash build.sh
bash stubs/balancer.sh "$@" &
trap 'kill %1' EXIT
export LD_PRELOAD=$PWD/stubs/bin/ptymodem.so MONO_IOMAP=all
while [ ! -e "${BALANCER_PORT:-/dev/ttyUSB0}" ]; do sleep 0.1; done
run=(mono src/bin/Debug/net48/WindowsApplication1.exe)
if [ -z "$DISPLAY" ]; then xvfb-run -a "${run[@]}"; else "${run[@]}"; fi
