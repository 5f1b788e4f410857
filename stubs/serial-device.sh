#!/usr/bin/env bash
# Stand-in for a serial device: a pseudo-terminal pair made with socat. LineMon opens PORT (a
# name that Mono's port list finds); what is written to DEVICE arrives on PORT, as if a device
# sent it. Builds ttyioctl.so, which LineMon needs as LD_PRELOAD to open the pseudo-terminal.
# Usage: bash stubs/serial-device.sh [PORT [DEVICE]]   (defaults /dev/ttyUSB0 /tmp/linemon-device)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-/dev/ttyUSB0}
device=${2:-/tmp/linemon-device}

[ "$here/ttyioctl.so" -nt "$here/ttyioctl.c" ] ||
  gcc -shared -fPIC -O2 -o "$here/ttyioctl.so" "$here/ttyioctl.c" -ldl

pkill -f "socat .*link=$port," && sleep 0.5
setsid socat "pty,link=$port,raw,echo=0" "pty,link=$device,raw,echo=0" </dev/null >/dev/null 2>&1 &
for i in $(seq 50); do [ -e "$port" ] && [ -e "$device" ] && break; sleep 0.1; done
echo "serial device stand-in: port $port, device $device"
