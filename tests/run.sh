#!/usr/bin/env bash
# Builds everything and runs all tests: under Xvfb's DISPLAY (started here when none is given), with
# the virtual serial port and the update site's proxy address, in a network namespace where only
# loopback is up (so the server tab accepts 127.0.0.1).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/obtaLia.Tests.vbproj -v q -nologo
if [ -z "$DISPLAY" ]; then
    Xvfb :97 -screen 0 1600x1000x24 >/dev/null 2>&1 &
    export DISPLAY=:97
fi
source stubs/vserial/vserial.sh
ns=obtaLia-test
ip netns del $ns 2>/dev/null || true
ip netns add $ns
ip netns exec $ns ip link set lo up
set +e
ip netns exec $ns env http_proxy=http://127.0.0.1:18080 MONO_IOMAP=all dotnet test tests/obtaLia.Tests.vbproj --no-build -nologo "$@" | tee /tmp/obtaLia-test.log
status=${PIPESTATUS[0]}
ip netns del $ns
kill $VSERIAL_PIDS
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 passed, \1 failed/p' /tmp/obtaLia-test.log | tail -1
exit $status
