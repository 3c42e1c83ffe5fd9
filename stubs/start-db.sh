#!/bin/bash
# Starts MariaDB for the Oracle.DataAccess stand-in on 127.0.0.1:3306; the first time it also
# creates database SIZEPATTERN, user sizepattern and loads ../src/SNAME.sql (Oracle mode).
set -euo pipefail
DIR="${SIZEPATTERN_DB_DIR:-/var/tmp/sizepattern-db}"
SQL="$(cd "$(dirname "$0")" && pwd)/../src/SNAME.sql"
SOCK="$DIR/mysqld.sock"
ping() { mariadb-admin --host=127.0.0.1 --port=3306 --connect-timeout=2 ping >/dev/null 2>&1; }
if ! ping; then
  if [ ! -d "$DIR/mysql" ]; then
    mkdir -p "$DIR"
    mariadb-install-db --user=root --datadir="$DIR" >"$DIR/install.log" 2>&1
  fi
  setsid mariadbd --user=root --datadir="$DIR" --socket="$SOCK" --port=3306 --bind-address=127.0.0.1 \
    --pid-file="$DIR/mysqld.pid" </dev/null >>"$DIR/mysqld.log" 2>&1 &
  for i in $(seq 60); do ping && break; sleep 1; done
  ping || { echo "see $DIR/mysqld.log" >&2; exit 1; }
fi
DB="mariadb --socket=$SOCK --user=root --default-character-set=utf8mb4"
if [ -z "$($DB -N -e "SHOW DATABASES LIKE 'SIZEPATTERN'")" ]; then
  $DB -e "CREATE DATABASE SIZEPATTERN;
    CREATE USER IF NOT EXISTS 'sizepattern'@'%' IDENTIFIED BY 'sizepattern';
    CREATE USER IF NOT EXISTS 'sizepattern'@'localhost' IDENTIFIED BY 'sizepattern';
    GRANT ALL ON SIZEPATTERN.* TO 'sizepattern'@'%';
    GRANT ALL ON SIZEPATTERN.* TO 'sizepattern'@'localhost';"
  { echo "SET sql_mode='ORACLE';"; cat "$SQL"; } | $DB SIZEPATTERN \
    || { $DB -e "DROP DATABASE SIZEPATTERN"; exit 1; }
fi
