#!/bin/bash
# Stands in for the SQL Server instance that DorreTra connects to (ServerName.txt: 127.0.0.1,55432 /
# parking): starts a private PostgreSQL 15 cluster (trust auth, 127.0.0.1:55432, its own socket folder)
# in /tmp/dorretra-pg, gives the user running this script a superuser login, and creates the databases
# master and parking (parking from DorreTra/db/schema.sql and seed.sql) where they are missing.
# Running it again keeps the data.  start.sh --reset  puts parking back to the seed.
set -e
BIN=/usr/lib/postgresql/15/bin
ROOT=${DORRETRA_PG:-/tmp/dorretra-pg}
PORT=${DORRETRA_PG_PORT:-55432}
DBDIR=$(cd "$(dirname "$0")/../../DorreTra/db" && pwd)
ME=$(id -un)
# The server refuses to run as root, so as root it runs as postgres.
if [ "$(id -u)" = 0 ]; then AS="runuser -u postgres --"; OWNER=postgres; else AS=""; OWNER=$ME; fi
PSQL="env PGOPTIONS=-cclient_min_messages=warning $AS $BIN/psql -X -q -v ON_ERROR_STOP=1 -h $ROOT/run -p $PORT -U $OWNER"

mkdir -p "$ROOT/run"
chown "$OWNER" "$ROOT" "$ROOT/run"
if [ ! -f "$ROOT/data/PG_VERSION" ]; then
  $AS $BIN/initdb -D "$ROOT/data" -U "$OWNER" -A trust -E UTF8 --locale=C >/dev/null
  cat >> "$ROOT/data/postgresql.conf" <<CONF
listen_addresses = '127.0.0.1'
port = $PORT
unix_socket_directories = '$ROOT/run'
datestyle = 'iso, mdy'
CONF
fi
if ! $AS $BIN/pg_ctl -D "$ROOT/data" status >/dev/null 2>&1; then
  $AS $BIN/pg_ctl -D "$ROOT/data" -l "$ROOT/server.log" -w start >/dev/null
fi

if [ "$ME" != "$OWNER" ] && [ -z "$($PSQL -d postgres -tAc "select 1 from pg_roles where rolname = '$ME'")" ]; then
  $PSQL -d postgres -c "create role \"$ME\" login superuser"
fi
if [ "$1" = "--reset" ] && [ -n "$($PSQL -d postgres -tAc "select 1 from pg_database where datname = 'parking'")" ]; then
  # Emptied in place, so that the program's open connections stay usable.
  (echo "drop schema public cascade; create schema public;"; cat "$DBDIR/schema.sql" "$DBDIR/seed.sql") | $PSQL -d parking
fi
for DB in master parking; do
  if [ -z "$($PSQL -d postgres -tAc "select 1 from pg_database where datname = '$DB'")" ]; then
    $PSQL -d postgres -c "create database $DB"
    if [ $DB = parking ]; then cat "$DBDIR/schema.sql" "$DBDIR/seed.sql" | $PSQL -d parking; fi
  fi
done
echo "database server on 127.0.0.1:$PORT (data in $ROOT/data)"
