#!/usr/bin/env bash
# Installs what the program needs from Debian's packages, then builds the program, the stand-in
# balancer, the serial-line library for pseudo-terminals and the tests.
set -e
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v socat >/dev/null; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-devel xvfb xauth socat gcc >/dev/null
fi
mkdir -p stubs/bin
gcc -shared -fPIC -O2 -o stubs/bin/ptymodem.so stubs/ptymodem.c -ldl
for p in src stubs/Balancer "$@"; do dotnet build -nologo -v q "$p"; done
