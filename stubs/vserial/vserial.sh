#!/usr/bin/env bash
# Stand-in for a serial device: builds the modem-line preload library and links a pseudo-terminal
# pair with socat. The program's end is /dev/ttyUSB9 (a name Mono's SerialPort lists); the other
# end, /dev/obtaLia-device, is the device's, for a person or a test to read and write. A sleeping
# holder keeps both ends open, so that closing either port does not end socat.
# Source it: it exports LD_PRELOAD and VSERIAL_PIDS (kill them to take the port down).
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
gcc -shared -fPIC -O2 -o "$here/libmodemlines.so" "$here/modemlines.c" -ldl || return 1
rm -f /dev/ttyUSB9 /dev/obtaLia-device
socat pty,raw,echo=0,link=/dev/ttyUSB9 pty,raw,echo=0,link=/dev/obtaLia-device &
VSERIAL_PIDS=$!
for _ in $(seq 50); do [ -e /dev/ttyUSB9 ] && [ -e /dev/obtaLia-device ] && break; sleep 0.1; done
sleep infinity 3<>/dev/ttyUSB9 4<>/dev/obtaLia-device &
export VSERIAL_PIDS="$VSERIAL_PIDS $!"
export LD_PRELOAD="$here/libmodemlines.so${LD_PRELOAD:+:$LD_PRELOAD}"
