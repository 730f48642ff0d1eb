#!/bin/bash
# Private MariaDB for DraveLor: datadir <repo>/.db, 127.0.0.1:3307, database winscale.
# Usage: scripts/db.sh start|stop|reset
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
DB="$ROOT/.db"
SOCK="$DB/mysqld.sock"
ME="$(id -un)"
SCHEMA="$ROOT/005_DraveLor/src/Database/schema.sql"
OPTS=(--lower-case-table-names=1 --character-set-server=utf8mb4 --user="$ME")

alive() { mariadb-admin --no-defaults --protocol=tcp -h 127.0.0.1 -P 3307 --connect-timeout=1 ping >/dev/null 2>&1; }
sql() { mariadb --no-defaults --default-character-set=utf8mb4 --socket="$SOCK" -u "$ME" "$@"; }

start() {
  alive && return 0
  if [ ! -d "$DB/mysql" ]; then
    mkdir -p "$DB"
    mariadb-install-db --no-defaults --datadir="$DB" --auth-root-socket-user="$ME" --skip-test-db "${OPTS[@]}" >"$DB/install.log" 2>&1
  fi
  setsid mariadbd --no-defaults --datadir="$DB" --socket="$SOCK" --pid-file="$DB/mysqld.pid" \
    --log-error="$DB/error.log" --bind-address=127.0.0.1 --port=3307 --sql-mode=MSSQL "${OPTS[@]}" \
    </dev/null >/dev/null 2>&1 &
  for _ in $(seq 60); do alive && break; sleep 0.5; done
  alive || { echo "mariadbd did not start, see $DB/error.log" >&2; exit 1; }
  if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'winscale'")" ]; then
    sql -e "CREATE DATABASE winscale CHARACTER SET utf8mb4;
      CREATE USER IF NOT EXISTS '$ME'@'localhost'; ALTER USER '$ME'@'localhost' IDENTIFIED BY '';
      CREATE USER IF NOT EXISTS '$ME'@'127.0.0.1'; ALTER USER '$ME'@'127.0.0.1' IDENTIFIED BY '';
      GRANT ALL PRIVILEGES ON winscale.* TO '$ME'@'localhost', '$ME'@'127.0.0.1';"
    sql winscale <"$SCHEMA"
  fi
}

stop() {
  alive || return 0
  sql -e "SHUTDOWN"
  for _ in $(seq 120); do [ -f "$DB/mysqld.pid" ] || break; sleep 0.5; done
}

case "$1" in
  start) start ;;
  stop) stop ;;
  reset) stop; rm -rf "$DB"; start ;;
  *) echo "usage: $0 start|stop|reset" >&2; exit 2 ;;
esac
