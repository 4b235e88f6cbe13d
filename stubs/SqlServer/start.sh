#!/usr/bin/env bash
# Starts the SQL Server stand-in (stubs/SqlServer) and the PostgreSQL server behind it; safe to run again.
#  - installs Debian's postgresql if it is missing, builds out/SqlServer.exe if it is missing;
#  - initialises a PostgreSQL cluster in PgDataDir (setting; default out/pgdata) when that folder is new,
#    and starts it on 127.0.0.1:PgPort (as the 'postgres' user when run as root);
#  - creates the database DatabaseName (setting; default VelraTec) from 002_POSVelraTec/Database when it
#    does not exist yet or those files changed since: mono out/SqlServer.exe --load <database> <folder>
#    (that command recreates it);
#  - starts mono out/SqlServer.exe in the background on 127.0.0.1:TdsPort (log: out/SqlServer.log) and
#    waits until both servers answer.
# Settings: out/SqlServer.exe.config (from stubs/SqlServer/App.config).
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
ROOT="$(cd "$HERE/../.." && pwd)"
OUT="$ROOT/out"
CONF="$OUT/SqlServer.exe.config"

if [ ! -f "$OUT/SqlServer.exe" ]; then
  dotnet build "$HERE/SqlServer.vbproj" -v q -nologo >/dev/null
fi
setting() { # key default
  local v
  v="$(sed -n "s/.*<add key=\"$1\" value=\"\([^\"]*\)\".*/\1/p" "$CONF" | head -n1)"
  echo "${v:-$2}"
}
TDS_PORT="$(setting TdsPort 1433)"
PG_PORT="$(setting PgPort 5433)"
PG_DATA="$(setting PgDataDir "")"
DB_NAME="$(setting DatabaseName VelraTec)"
PG_DATA="${PG_DATA:-$OUT/pgdata}"

PG_BIN="$(ls -d /usr/lib/postgresql/*/bin 2>/dev/null | sort -V | tail -n1 || true)"
if [ -z "$PG_BIN" ] || [ ! -x "$PG_BIN/postgres" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq >/dev/null && apt-get install -y -qq postgresql >/dev/null
  PG_BIN="$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n1)"
fi
if [ "$(id -u)" = 0 ]; then as_pg() { runuser -u postgres -- "$@"; }; else as_pg() { "$@"; }; fi

if [ "$(id -u)" = 0 ] && ! runuser -u postgres -- test -x "$(dirname "$PG_DATA")" 2>/dev/null; then
  # the 'postgres' user cannot reach a folder under this tree: keep the cluster where it can
  PG_DATA="/var/tmp/velratec-pg-$(echo "$ROOT" | md5sum | cut -c1-8)"
fi
mkdir -p "$PG_DATA"
if [ "$(id -u)" = 0 ]; then chown postgres: "$PG_DATA"; chmod 700 "$PG_DATA"; fi
if [ ! -f "$PG_DATA/PG_VERSION" ]; then
  as_pg "$PG_BIN/initdb" -D "$PG_DATA" -U postgres -A trust -E UTF8 --locale=C.UTF-8 >/dev/null
fi
if ! as_pg "$PG_BIN/pg_ctl" -D "$PG_DATA" status >/dev/null 2>&1; then
  as_pg "$PG_BIN/pg_ctl" -D "$PG_DATA" -l "$PG_DATA/server.log" -w -t 60 \
    -o "-p $PG_PORT -c listen_addresses=127.0.0.1 -k /tmp" start >/dev/null
fi
for _ in $(seq 60); do "$PG_BIN/pg_isready" -q -h 127.0.0.1 -p "$PG_PORT" && break; sleep 1; done

SCHEMA="$ROOT/002_POSVelraTec/Database"
if [ -d "$SCHEMA" ] && ls "$SCHEMA"/*.sql >/dev/null 2>&1; then
  db_lc="$(echo "$DB_NAME" | tr '[:upper:]' '[:lower:]')"
  hash="$(cat "$SCHEMA"/*.sql | md5sum | cut -c1-32)"
  if ! "$PG_BIN/psql" -h 127.0.0.1 -p "$PG_PORT" -U postgres -d postgres -tAc \
       "SELECT 1 FROM pg_database WHERE datname='$db_lc'" | grep -q 1 \
     || [ "$(cat "$OUT/SqlServer.schema.md5" 2>/dev/null)" != "$hash" ]; then
    # new database, or schema files changed since it was made: (re)create it
    mono "$OUT/SqlServer.exe" --load "$DB_NAME" "$SCHEMA" && echo "$hash" > "$OUT/SqlServer.schema.md5"
  fi
fi

answers() { (exec 3<>"/dev/tcp/127.0.0.1/$TDS_PORT") 2>/dev/null; }
if ! answers; then
  nohup mono "$OUT/SqlServer.exe" >>"$OUT/SqlServer.log" 2>&1 &
  for _ in $(seq 60); do answers && break; sleep 0.5; done
fi
answers || { echo "SQL Server stand-in did not start (see $OUT/SqlServer.log)" >&2; exit 1; }
echo "SQL Server stand-in on 127.0.0.1:$TDS_PORT, PostgreSQL on 127.0.0.1:$PG_PORT ($PG_DATA)"
