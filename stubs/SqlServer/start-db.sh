#!/usr/bin/env bash
# Stand-in for the product's SQL Server: starts MariaDB (sql_mode=MSSQL, lower_case_table_names=1)
# on loopback and loads db/*.sql in name order. Safe to run again: an unchanged db/ only adds what
# is missing; a changed one is loaded anew.
# Settings: SOLDARO_DB_PORT (3307), SOLDARO_DB_DATA (<repo>/.data).
set -euo pipefail
repo=$(cd "$(dirname "$0")/../.." && pwd)
port=${SOLDARO_DB_PORT:-3307}
data=${SOLDARO_DB_DATA:-$repo/.data}
sock=$data/mysqld.sock
mkdir -p "$data"
data=$(cd "$data" && pwd)
sql() { mariadb --no-defaults --default-character-set=utf8mb4 --protocol=socket --socket="$sock" -uroot "$@"; }

if ! mariadb-admin --no-defaults --socket="$sock" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$data/db/mysql" ]; then
    mariadb-install-db --no-defaults --datadir="$data/db" --user=root --lower-case-table-names=1 \
      --auth-root-authentication-method=socket --skip-test-db >"$data/install.log" 2>&1 \
      || { cat "$data/install.log"; exit 1; }
  fi
  setsid mariadbd --no-defaults --user=root --datadir="$data/db" --socket="$sock" \
    --pid-file="$data/mysqld.pid" --log-error="$data/error.log" --bind-address=127.0.0.1 \
    --port="$port" --sql-mode=MSSQL,NO_BACKSLASH_ESCAPES --lower-case-table-names=1 --character-set-server=utf8mb4 \
    --collation-server=utf8mb4_general_ci --skip-name-resolve </dev/null >/dev/null 2>&1 &
  for _ in $(seq 60); do
    mariadb-admin --no-defaults --socket="$sock" -uroot ping >/dev/null 2>&1 && break
    sleep 0.5
  done
  mariadb-admin --no-defaults --socket="$sock" -uroot ping >/dev/null 2>&1 || { tail -20 "$data/error.log"; exit 1; }
fi

# When db/ has changed since the last load, the databases are built anew from it.
sum=$(cat "$repo"/db/*.sql | sha1sum | cut -c1-40)
if [ "$(cat "$data/db.sum" 2>/dev/null)" != "$sum" ]; then
  sql -N -e "SELECT schema_name FROM information_schema.schemata WHERE schema_name NOT IN ('mysql', 'information_schema', 'performance_schema', 'sys')" |
    while read -r d; do sql -e "DROP DATABASE \`$d\`"; done
fi
# The workstation that the seed binds to a division: this machine's name, as the code reads it.
comp=$(uname -n | tr 'A-Z' 'a-z' | sed "s/'/''/g")
{ echo "SET @workstation = '$comp';"; cat "$repo"/db/*.sql; } | sql
echo "$sum" >"$data/db.sum"
echo "database stand-in up on 127.0.0.1:$port"
