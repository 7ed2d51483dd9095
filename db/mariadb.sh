#!/usr/bin/env bash
# Makes sure the MariaDB server Selviren talks to runs, and loads its schema, accounts and seed:
# db/schema.sql (phonebook), then every stand-in's tables stubs/*/db.sql (e.g. the PBX's asterisk databases).
# If a server already answers on the socket it only loads; otherwise it makes the data directory the first time
# (mariadb-install-db) and starts mariadbd in the background. Every step is idempotent.
# Override for a second server: SELVIREN_DB_DATADIR, SELVIREN_DB_SOCKET, SELVIREN_DB_PORT.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
datadir=${SELVIREN_DB_DATADIR:-/var/lib/selviren-db}
socket=${SELVIREN_DB_SOCKET:-/run/mysqld/selviren.sock}
port=${SELVIREN_DB_PORT:-3306}
# lower_case_table_names must be set before the data directory is made: the VB code and the EF model spell
# table names in other letter cases. The code relies on non-strict casts and truncation (no STRICT_*).
opts=(--datadir="$datadir" --socket="$socket" --port="$port" --bind-address=127.0.0.1 --user=mysql
      --lower-case-table-names=1 --sql-mode=NO_ENGINE_SUBSTITUTION
      --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci)
sql() { mariadb --no-defaults -S "$socket" -uroot --default-character-set=utf8mb4 "$@"; }

if ! sql -e 'SELECT 1' >/dev/null 2>&1; then
  if [ ! -d "$(dirname "$socket")" ]; then
    mkdir -p "$(dirname "$socket")"
    chown mysql:mysql "$(dirname "$socket")"
  fi
  if [ ! -d "$datadir/mysql" ]; then
    mariadb-install-db --no-defaults "${opts[@]}" --auth-root-authentication-method=socket --skip-test-db >"$datadir.install.log" 2>&1 ||
      { cat "$datadir.install.log"; exit 1; }
  fi
  setsid mariadbd --no-defaults "${opts[@]}" --log-error="$datadir.err" >/dev/null 2>&1 </dev/null &
  for _ in $(seq 60); do
    sql -e 'SELECT 1' >/dev/null 2>&1 && break
    sleep 1
  done
  sql -e 'SELECT 1' >/dev/null || { tail -20 "$datadir.err"; exit 1; }
fi
[ "$(sql -N -e 'SELECT @@lower_case_table_names')" = 1 ] ||
  { echo "MariaDB on $socket runs without lower_case_table_names=1" >&2; exit 1; }

sql <"$root/db/schema.sql"
for f in "$root"/stubs/*/db.sql; do
  if [ -e "$f" ]; then sql <"$f"; fi
done
echo "MariaDB ready on 127.0.0.1:$port ($socket)"
