#!/bin/sh
# Starts a private MariaDB server on 127.0.0.1 that stands in for the Access files
# (Einheiten, Messstoffe, rotameter, Fenberix, User) and the two SQL servers (Canias, Kalibrier_db),
# and, when DATADIR is new, creates the logins of the connection strings and loads the *.sql scripts
# of this folder (a DATADIR in use keeps its rows, as the Access files do).
# Usage: start-db.sh [DATADIR]   (default /tmp/durep-db; env DUREP_DB_PORT, default 3306 = the port in the
# program's connection strings, so only tools that take their own port can use another)
# Needs: mariadb-server, odbc-mariadb, unixodbc (Debian 12).
set -e
DIR=$(cd "$(dirname "$0")" && pwd)
DATA=${1:-${DUREP_DB_DIR:-/tmp/durep-db}}
PORT=${DUREP_DB_PORT:-3306}
mkdir -p "$DATA"
DATA=$(cd "$DATA" && pwd)
SOCK=$DATA/mysqld.sock
CLIENT="mariadb --no-defaults -u$(id -un) --socket=$SOCK"

# The ODBC driver name the connection strings use
if ! odbcinst -q -d -n "MariaDB Unicode" >/dev/null 2>&1; then
  printf '[MariaDB Unicode]\nDriver=libmaodbc.so\nDescription=MariaDB Connector/ODBC(Unicode)\n' > "$DATA/odbcinst.ini"
  odbcinst -i -d -f "$DATA/odbcinst.ini"
fi

new=0
if ! $CLIENT -e "select 1" >/dev/null 2>&1; then
  if [ ! -d "$DATA/mysql" ]; then
    new=1
    mariadb-install-db --no-defaults --datadir="$DATA" --user="$(id -un)" \
      --auth-root-authentication-method=socket --skip-test-db \
      --lower-case-table-names=1 >"$DATA/install.log" 2>&1
  fi
  mariadbd --no-defaults --datadir="$DATA" --socket="$SOCK" --pid-file="$DATA/mysqld.pid" \
    --bind-address=127.0.0.1 --port="$PORT" --user="$(id -un)" \
    --lower-case-table-names=1 --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
    --sql-mode=NO_ENGINE_SUBSTITUTION --log-error="$DATA/error.log" >/dev/null 2>&1 &
  i=0
  until $CLIENT -e "select 1" >/dev/null 2>&1; do
    i=$((i+1)); [ $i -gt 60 ] && { cat "$DATA/error.log"; exit 1; }; sleep 0.5
  done
fi

[ $new = 1 ] || { echo "MariaDB on 127.0.0.1:$PORT, data $DATA kept"; exit 0; }
# Logins: durep (the former Access files), canias (registry SQL_Username/SQL_UserPW),
# kalibrier (SETUP.UserName, empty password as the code sends it)
$CLIENT <<SQL
CREATE USER IF NOT EXISTS 'durep'@'%' IDENTIFIED BY 'DB_PASSWORD';
CREATE USER IF NOT EXISTS 'canias'@'%' IDENTIFIED BY 'canias';
CREATE USER IF NOT EXISTS 'kalibrier'@'%';
SQL
for f in einheiten messstoffe rotameter fenberix user canias kalibrier_db; do
  $CLIENT --default-character-set=utf8mb4 < "$DIR/$f.sql"
done
$CLIENT <<SQL
GRANT ALL ON einheiten.* TO 'durep'@'%';
GRANT ALL ON messstoffe.* TO 'durep'@'%';
GRANT ALL ON rotameter.* TO 'durep'@'%';
GRANT ALL ON fenberix.* TO 'durep'@'%';
GRANT ALL ON user.* TO 'durep'@'%';
GRANT ALL ON canias.* TO 'canias'@'%';
GRANT ALL ON kalibrier_db.* TO 'kalibrier'@'%';
SQL
echo "MariaDB on 127.0.0.1:$PORT, data $DATA (stop: kill \$(cat $DATA/mysqld.pid))"
