#!/usr/bin/env bash
# ./services.sh start|stop : the servers the programs reach, all on this machine.
#   MariaDB (127.0.0.1:3307), holding one database per SQL Server database the code names;
#   the schema (db/<database>/*.sql) and db/seed.sql are loaded when the data folder is new.
set -u
here=$(cd "$(dirname "$0")" && pwd)
data=${SERVICES_DATA:-$here/.services}
mkdir -p "$data"

start_mariadb() {
  local fresh=0
  if [ ! -d "$data/mysql/mysql" ]; then
    mkdir -p "$data/mysql"
    mariadb-install-db --no-defaults --user=root --datadir="$data/mysql" >"$data/mariadb-install.log" 2>&1 || return 1
    fresh=1
  fi
  mariadbd --no-defaults --user=root --datadir="$data/mysql" --port=3307 --bind-address=127.0.0.1 \
    --socket="$data/mysql.sock" --pid-file="$data/mysql.pid" --lower-case-table-names=1 \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --sql-mode=NO_ENGINE_SUBSTITUTION \
    --log-bin-trust-function-creators=1 --skip-log-bin >"$data/mariadb.log" 2>&1 &
  for _ in $(seq 1 60); do
    mariadb-admin --no-defaults -uroot --socket="$data/mysql.sock" ping >/dev/null 2>&1 && break
    sleep 0.5
  done
  if [ $fresh = 1 ]; then
    mariadb --no-defaults -uroot --socket="$data/mysql.sock" -e \
      "CREATE USER IF NOT EXISTS 'sa'@'%' IDENTIFIED BY 'sa'; GRANT ALL ON *.* TO 'sa'@'%' WITH GRANT OPTION;
       CREATE USER IF NOT EXISTS 'sa'@'localhost' IDENTIFIED BY 'sa'; GRANT ALL ON *.* TO 'sa'@'localhost' WITH GRANT OPTION;"
    load_schema
  fi
}

load_schema() {
  local d f
  for d in "$here"/db/*/; do
    [ -d "$d" ] || continue
    mariadb --no-defaults -uroot --socket="$data/mysql.sock" -e "CREATE DATABASE IF NOT EXISTS \`$(basename "$d")\`"
    for f in "$d"*.sql; do
      [ -f "$f" ] || continue
      mariadb --no-defaults -uroot --socket="$data/mysql.sock" "$(basename "$d")" <"$f" || echo "schema: $f failed" >&2
    done
  done
  [ -f "$here/db/seed.sql" ] && mariadb --no-defaults -uroot --socket="$data/mysql.sock" <"$here/db/seed.sql"
}

stop_pid() { [ -f "$1" ] && kill "$(cat "$1")" 2>/dev/null; rm -f "$1"; }

case "${1:-}" in
  start)
    start_mariadb
    ;;
  stop)
    stop_pid "$data/mysql.pid"
    ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
