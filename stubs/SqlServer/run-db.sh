#!/usr/bin/env bash
# Starts the school database in place of SQL Server: a PostgreSQL 15 cluster in .data/pg of this checkout, the
# school database loaded from VelveRia.Classes/Database/*.sql when it is new, and the SQL Server stand-in
# (TDS on 127.0.0.1) in front of it. Idempotent; `run-db.sh stop` stops both.
# Settings (environment): PGPORT (55432), VELVERIA_DB (velveria), SQLSERVER_PORT (1433).
set -euo pipefail
ROOT="$(cd "$(dirname "$0")/../.." && pwd)"
DATA="$ROOT/.data"
PGDATA="$DATA/pg"
PGPORT="${PGPORT:-55432}"
DB="${VELVERIA_DB:-velveria}"
SQLSERVER_PORT="${SQLSERVER_PORT:-1433}"
PID="$DATA/sqlserver-$SQLSERVER_PORT.pid"
export PATH="/usr/lib/postgresql/15/bin:$PATH"
mkdir -p "$DATA"

# PostgreSQL refuses to run as root: root runs it as the postgres user, which must reach the data directory.
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
if [ "$(id -u)" = 0 ] && ! runuser -u postgres -- test -x "$DATA"; then
  PGDATA="${TMPDIR:-/tmp}/velveria-pg-$PGPORT"
  echo "run-db: the postgres user cannot reach $DATA; the cluster lives in $PGDATA" >&2
fi

if [ "${1:-}" = stop ]; then
  if [ -f "$PID" ]; then kill "$(cat "$PID")" 2>/dev/null || true; rm -f "$PID"; fi
  if [ -f "$PGDATA/postmaster.pid" ]; then (cd / && as_pg pg_ctl -D "$PGDATA" -m fast stop) || true; fi
  exit 0
fi

psql_() { psql -X -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -p "$PGPORT" -U postgres "$@"; }

if [ ! -f "$PGDATA/PG_VERSION" ]; then
  mkdir -p "$PGDATA"
  [ "$(id -u)" = 0 ] && chown postgres "$PGDATA"
  (cd / && as_pg initdb -D "$PGDATA" -U postgres -A trust -E UTF8 --locale=C.UTF-8 >/dev/null)
fi
if ! (cd / && as_pg pg_ctl -D "$PGDATA" status >/dev/null 2>&1); then
  (cd / && as_pg pg_ctl -D "$PGDATA" -w -l "$PGDATA/server.log" \
    -o "-p $PGPORT -c listen_addresses=127.0.0.1 -c unix_socket_directories=''" start >/dev/null)
fi

# The database is (re)loaded when it is new or the schema files changed since it was loaded.
SUM="$(cat "$ROOT"/VelveRia.Classes/Database/*.sql 2>/dev/null | sha1sum | cut -d' ' -f1)"
LOADED="$DATA/schema-$PGPORT-$DB.sha1"
if [ -n "$(psql_ -d postgres -tAc "select 1 from pg_database where datname = '$DB'")" ] \
   && [ "$(cat "$LOADED" 2>/dev/null)" != "$SUM" ]; then
  if [ -f "$PID" ]; then kill "$(cat "$PID")" 2>/dev/null || true; rm -f "$PID"; fi
  psql_ -d postgres -c "drop database \"$DB\""
fi
if [ -z "$(psql_ -d postgres -tAc "select 1 from pg_database where datname = '$DB'")" ]; then
  psql_ -d postgres -c "create database \"$DB\""
  for f in "$ROOT"/VelveRia.Classes/Database/*.sql; do
    [ -e "$f" ] || continue
    echo "run-db: loading $(basename "$f")"
    if ! psql_ -d "$DB" -f "$f"; then
      psql_ -d postgres -c "drop database \"$DB\""
      echo "run-db: $f failed; the database was dropped" >&2
      exit 1
    fi
  done
  echo "$SUM" >"$LOADED"
fi

if [ -f "$PID" ] && kill -0 "$(cat "$PID")" 2>/dev/null; then exit 0; fi
dotnet build "$ROOT/stubs/SqlServer/SqlServer.csproj" -c Release -v q -nologo >"$DATA/sqlserver-build.log" 2>&1 \
  || { cat "$DATA/sqlserver-build.log" >&2; exit 1; }
nohup dotnet "$ROOT/stubs/SqlServer/bin/Release/net10.0/SqlServer.dll" "$SQLSERVER_PORT" \
  "Host=127.0.0.1;Port=$PGPORT;Username=postgres;Database=$DB" >"$DATA/sqlserver-$SQLSERVER_PORT.log" 2>&1 &
echo $! >"$PID"
for _ in $(seq 100); do
  if (exec 3<>"/dev/tcp/127.0.0.1/$SQLSERVER_PORT") 2>/dev/null; then
    echo "run-db: PostgreSQL on 127.0.0.1:$PGPORT (database $DB), SQL Server stand-in on 127.0.0.1:$SQLSERVER_PORT"
    exit 0
  fi
  kill -0 "$(cat "$PID")" 2>/dev/null || break
  sleep 0.2
done
cat "$DATA/sqlserver-$SQLSERVER_PORT.log" >&2
exit 1
