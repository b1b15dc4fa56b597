#!/bin/bash
# Starts the main program (001_Oberflche) as a user would, in the current directory (its db and
# TEMP folders go there): built first, MONO_IOMAP=all, on a fresh Xvfb display when there is no
# DISPLAY, inside its own mount and network namespace (only loopback), with its stand-ins: the
# MariaDB server for the databases (001_Oberflche/db/start-db.sh, data in $DUREP_DB_DIR, default
# db/mariadb of the current directory, kept between runs like the Access files it stands in for;
# stopped when the program ends) and the CUPS printer "PDF" (stubs/printer/start-cups.sh). Arguments
# go to the program (1 = rotameter only, 2 = Fenberix only); Canias order mode follows the SAPAUTO
# setting.
set -e
top="$(cd "$(dirname "$0")" && pwd)"
if [ -z "$IN_MAIN_NS" ]; then
    dotnet build "$top/001_Oberflche/src/Oberflche.vbproj" >/dev/null
    exec env IN_MAIN_NS=1 unshare -m -n bash "$top/run-main.sh" "$@"
fi
ip link set lo up
export DUREP_DB_DIR=${DUREP_DB_DIR:-$PWD/db/mariadb}
pids=""
trap 'kill $pids 2>/dev/null || true; kill $(cat "$DUREP_DB_DIR/mysqld.pid")
      while [ -e "$DUREP_DB_DIR/mysqld.pid" ]; do sleep 0.2; done' EXIT
if [ -z "$DISPLAY" ]; then
    n=90
    while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
    Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
    pids="$pids $!"
    export DISPLAY=:$n
    echo "main program on display $DISPLAY (screenshot: import -display $DISPLAY -window root shot.png)"
    sleep 1
fi
bash "$top/001_Oberflche/db/start-db.sh" "$DUREP_DB_DIR" >/dev/null
bash "$top/stubs/printer/start-cups.sh" >/dev/null
MONO_IOMAP=all mono "$top/001_Oberflche/src/bin/Debug/net48/Oberflche.exe" "$@"
