#!/bin/bash
# Starts the updater (002_DRPUPDATE) as a user would, in the current directory (its TEMP folder
# goes there): built first, MONO_IOMAP=all, on a fresh Xvfb display when there is no DISPLAY,
# inside its own mount and network namespace (only loopback; updates.example is 127.0.0.1).
# FTP_ROOT=<folder holding UPDATE/> serves that folder with Debian's pyftpdlib on 127.0.0.1:21
# under the login the code uses. Arguments go to the program (l = show log, e = FTP, f = file).
# The DUREP_V settings come from the main program (in $HOME/.mono/registry).
set -e
src="$(cd "$(dirname "$0")" && pwd)/002_DRPUPDATE/src"
if [ -z "$IN_UPDATER_NS" ]; then
    dotnet build "$src/DRPUPDATE.vbproj" >/dev/null
    exec env IN_UPDATER_NS=1 unshare -m -n bash "$0" "$@"
fi
ip link set lo up
hosts=$(mktemp)
printf '127.0.0.1 localhost updates.example\n::1 localhost\n' > "$hosts"
mount --bind "$hosts" /etc/hosts
pids=""
trap 'kill $pids 2>/dev/null' EXIT
if [ -z "$DISPLAY" ]; then
    n=90
    while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
    Xvfb :$n -screen 0 1024x768x24 -nolisten tcp >/dev/null 2>&1 &
    pids="$pids $!"
    export DISPLAY=:$n
    echo "updater on display $DISPLAY (screenshot: import -display $DISPLAY -window root shot.png)"
    sleep 1
fi
if [ -n "$FTP_ROOT" ]; then
    /usr/bin/python3 -c "
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer
a = DummyAuthorizer(); a.add_user('<FTP_USER_2>', '<FTP_PASSWORD_2>', sys.argv[1], perm='elr')
FTPHandler.authorizer = a
FTPServer(('127.0.0.1', 21), FTPHandler).serve_forever()" "$FTP_ROOT" >/dev/null 2>&1 &
    pids="$pids $!"
fi
MONO_IOMAP=all mono "$src/bin/Debug/net48/DRPUPDATE.exe" "$@"
