#!/usr/bin/env bash
# Starts the local MariaDB that evleDor uses (127.0.0.1:3106, socket /run/mysqld/mysqld.sock) in its
# own data folder, unless it already answers, and loads src/schema.sql. The server runs with
# --skip-grant-tables: the program's accounts (settings of src/app.config) have placeholder passwords.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
data=${EVLEDOR_DB_DIR:-/var/tmp/evledor-db}
sock=/run/mysqld/mysqld.sock
if ! mysqladmin --socket=$sock ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld "$data"
  [ -d "$data/mysql" ] || mariadb-install-db --user=root --datadir="$data" >/dev/null
  (mariadbd --user=root --datadir="$data" --socket=$sock --bind-address=127.0.0.1 --port=3106 \
     --skip-grant-tables >"$data.log" 2>&1 &)
  for i in $(seq 60); do mysqladmin --socket=$sock ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql --socket=$sock < "$here/src/schema.sql"
