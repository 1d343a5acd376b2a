#!/bin/bash
# Stand-in for Microsoft SQL Server: starts/stops PostgreSQL 15 (127.0.0.1:5433, own data folder) and the TDS server
# (127.0.0.1:1433). Creates the database and loads 002_POSRestaurant/src/Database/*.sql through the stand-in when the
# database is missing or those files changed. A second start while running does nothing.
# Usage: start.sh start|stop|reset   (TDS_STATE overrides the state folder, default /var/lib/sqlserver-standin)
set -e
LC_COLLATE=C  # load the .sql files in byte order: pos_admin.sql before pos_admin_data.sql
DIR=$(cd "$(dirname "$0")" && pwd)
ROOT=$(cd "$DIR/../.." && pwd)
STATE=${TDS_STATE:-/var/lib/sqlserver-standin}
PGBIN=/usr/lib/postgresql/15/bin
PGDATA=$STATE/pgdata
OUT=$STATE/bin
PSQL="psql -h 127.0.0.1 -p 5433 -U postgres -tA"
asPg() { runuser -u postgres -- "$@"; }
listening() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }

# the starting data's printers belong to this machine
here() { echo "update pos_admin.printmast set pcname = :'h'" | $PSQL -d sqlserver -v h="$(hostname)" >/dev/null; }

case "${1:-start}" in
start)
  mkdir -p "$STATE" && chown postgres "$STATE"
  if [ ! -f "$PGDATA/PG_VERSION" ]; then
    asPg "$PGBIN/initdb" -D "$PGDATA" -U postgres -A trust -E UTF8 --locale=C.UTF-8 >/dev/null
  fi
  if ! asPg "$PGBIN/pg_ctl" -D "$PGDATA" status >/dev/null 2>&1; then
    asPg "$PGBIN/pg_ctl" -D "$PGDATA" -l "$STATE/postgres.log" -w \
      -o "-p 5433 -c listen_addresses=127.0.0.1 -k $STATE -c datestyle=ISO,DMY" start >/dev/null
  fi
  if [ ! -f "$OUT/SqlServer.dll" ] || [ -n "$(find "$DIR" -name '*.vb*' -newer "$OUT/SqlServer.dll")" ]; then
    dotnet build "$DIR/SqlServer.vbproj" -c Release -o "$OUT" -nologo -v q >"$STATE/build.log" 2>&1 || { cat "$STATE/build.log"; exit 1; }
  fi
  # (re)load the schema when the database is missing or the .sql files changed since the last load
  shopt -s nullglob
  files=("$ROOT"/002_POSRestaurant/src/Database/*.sql)
  sum=$(cat "${files[@]}" /dev/null | md5sum | cut -d' ' -f1)
  if [ -z "$($PSQL -c "select 1 from pg_database where datname='sqlserver'")" ] || [ "$sum" != "$(cat "$STATE/schema.md5" 2>/dev/null)" ]; then
    if [ -f "$STATE/sqlserver.pid" ]; then kill "$(cat "$STATE/sqlserver.pid")" 2>/dev/null || true; rm -f "$STATE/sqlserver.pid"; sleep 1; fi
    $PSQL -c "drop database if exists sqlserver" -c "create database sqlserver template template0 encoding 'UTF8'" >/dev/null
    if [ ${#files[@]} -eq 0 ] || dotnet "$OUT/SqlServer.dll" --load "${files[@]}"; then echo "$sum" >"$STATE/schema.md5"
      here
    else echo "schema load reported errors (see above)"; rm -f "$STATE/schema.md5"; exit 1; fi
  fi
  if ! listening; then
    nohup dotnet "$OUT/SqlServer.dll" >>"$STATE/sqlserver.log" 2>&1 &
    echo $! >"$STATE/sqlserver.pid"
    for i in $(seq 1 60); do listening && break; sleep 0.5; done
    listening || { echo "SQL Server stand-in did not start, see $STATE/sqlserver.log"; exit 1; }
  fi
  echo "SQL Server stand-in up on 127.0.0.1,1433 (PostgreSQL on 127.0.0.1:5433, logs in $STATE)"
  ;;
reset)
  # every table back to the starting data (the tests start each job from it)
  $PSQL -d sqlserver >/dev/null <<'SQL'
do $$ declare r record; begin
  for r in select schemaname, tablename from pg_tables where schemaname in ('pos_admin', 'pos_admin_report', 'printserver') loop
    execute format('truncate %I.%I restart identity cascade', r.schemaname, r.tablename);
  end loop;
end $$;
SQL
  dotnet "$OUT/SqlServer.dll" --load "$ROOT"/002_POSRestaurant/src/Database/*_data.sql >/dev/null && here
  ;;
stop)
  if [ -f "$STATE/sqlserver.pid" ]; then kill "$(cat "$STATE/sqlserver.pid")" 2>/dev/null || true; rm -f "$STATE/sqlserver.pid"; fi
  if [ -f "$PGDATA/PG_VERSION" ]; then asPg "$PGBIN/pg_ctl" -D "$PGDATA" -m fast stop >/dev/null 2>&1 || true; fi
  echo "SQL Server stand-in stopped"
  ;;
*) echo "usage: $0 start|stop|reset"; exit 2 ;;
esac
