#!/bin/bash
# Stand-in for a serial device: a socat pty pair, one end linked as /dev/ttyUSB0 (the port that
# Renraro lists), the other as /tmp/renraro-device (the device's side, for a person or a test to
# read and write). It also builds libptyioctl.so from ptyioctl.c beside this script, for
# LD_PRELOAD. Prints socat's process id; end it with kill.
set -e
here=$(cd "$(dirname "$0")" && pwd)
gcc -shared -fPIC -O2 -o "$here/libptyioctl.so" "$here/ptyioctl.c" -ldl
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=/tmp/renraro-device >/dev/null 2>&1 &
pid=$!
for i in $(seq 50); do
    [ -e /dev/ttyUSB0 ] && [ -e /tmp/renraro-device ] && break
    sleep 0.1
done
echo $pid
