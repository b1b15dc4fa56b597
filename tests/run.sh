#!/bin/bash
# Builds the programs and the tests, then runs all tests with mono: inside a private mount and
# network namespace (only loopback; its own /etc/hosts maps updates.example to 127.0.0.1),
# on a free Xvfb display, with MONO_IOMAP=all and a private HOME. Ends with "N passed, N failed".
# Arguments go to the xunit console runner (e.g. -class Tests.StartupTests).
set -e
self="$(cd "$(dirname "$0")" && pwd)/run.sh"
cd "$(dirname "$self")/.."
if [ -z "$IN_TEST_NS" ]; then
    dotnet build tests/Tests.vbproj    # before the namespace: restore needs the network
    export NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
    exec env IN_TEST_NS=1 unshare -m -n bash "$self" "$@"
fi
ip link set lo up
hosts=$(mktemp)
printf '127.0.0.1 localhost updates.example\n::1 localhost\n' > "$hosts"
mount --bind "$hosts" /etc/hosts
n=90
while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
Xvfb :$n -screen 0 1024x768x24 -nolisten tcp >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb' EXIT
export DISPLAY=:$n MONO_IOMAP=all HOME=$(mktemp -d)
sleep 1

# --- services for the tests (the updater's tests start their own FTP server) ---
export DUREP_DB_DIR=$(mktemp -d)
bash 001_Oberflche/db/start-db.sh "$DUREP_DB_DIR" >/dev/null
trap 'kill $xvfb; kill $(cat $DUREP_DB_DIR/mysqld.pid)' EXIT
bash stubs/printer/start-cups.sh >/dev/null

result=$(mktemp --suffix=.xml)
status=0
mono "$NUGET_PACKAGES/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.exe \
    -parallel none -xml "$result" "$@" || status=$?
/usr/bin/python3 -c "
import sys, xml.etree.ElementTree as E
a = E.parse(sys.argv[1]).getroot().findall('assembly')
print('%d passed, %d failed' % (sum(int(x.get('passed')) for x in a), sum(int(x.get('failed')) + int(x.get('errors', 0)) for x in a)))
" "$result" || status=1
exit $status
