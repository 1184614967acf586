#!/usr/bin/env bash
# Stand-in for the balancer on a serial line: socat joins the stand-in (stubs/Balancer) to a
# pseudo-terminal linked at $BALANCER_PORT (default /dev/ttyUSB0), a name Mono's SerialPort lists.
# Arguments go to the stand-in. Runs until it is stopped.
here=$(cd "$(dirname "$0")" && pwd)
if [ "$1" = --serve ]; then exec mono "$here/Balancer/bin/Debug/net48/Balancer.exe" $BALANCER_ARGS; fi
port=${BALANCER_PORT:-/dev/ttyUSB0}
export BALANCER_ARGS="$*"
trap 'kill $(jobs -p) 2>/dev/null; rm -f "$port"' EXIT
socat pty,raw,echo=0,link="$port" EXEC:"bash $here/balancer.sh --serve" &
while [ ! -e "$port" ]; do sleep 0.1; done
# Linux ends the pair when the last slave descriptor closes: keep one open across disconnects.
sleep infinity > "$port" &
wait -n
