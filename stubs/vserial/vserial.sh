#!/usr/bin/env bash
# Stand-in for a serial device: builds the modem-line preload library and links a pseudo-terminal
# pair with socat. The program's end is /dev/ttyUSB9 (a name Mono's SerialPort lists); the other
# end, /dev/obtaLia-device, is the device's, for a person or a test to read and write.
# Source it: it exports LD_PRELOAD and leaves socat running in the background.
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
gcc -shared -fPIC -O2 -o "$here/libmodemlines.so" "$here/modemlines.c" -ldl || return 1
pkill -f 'link=/dev/ttyUSB9' 2>/dev/null || true
socat pty,raw,echo=0,link=/dev/ttyUSB9 pty,raw,echo=0,link=/dev/obtaLia-device &
for _ in $(seq 50); do [ -e /dev/ttyUSB9 ] && [ -e /dev/obtaLia-device ] && break; sleep 0.1; done
export LD_PRELOAD="$here/libmodemlines.so${LD_PRELOAD:+:$LD_PRELOAD}"
