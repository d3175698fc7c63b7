#!/usr/bin/env bash
# The one start command: installs what a new machine lacks, builds, starts PostgreSQL and loads the
# schema and sample data when the database is empty (always with FRESH_DB=1), then starts
# fastcgi-mono-server4 and nginx on 127.0.0.1:$PORT (8080 unless set).
set -euo pipefail
cd "$(dirname "$0")/.."
ROOT=$PWD
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
export MONO_IOMAP=all

need=()
for p in mono-fastcgi-server4 libmono-system-web4.0-cil libmono-system-web-extensions4.0-cil \
         libmono-system-web-services4.0-cil nginx-light postgresql llvm curl; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends "${need[@]}"
fi

(cd src && dotnet build -nologo -v q)

# PostgreSQL: start the cluster, make the role and database, load them when empty.
pg_ctlcluster 15 main start 2>/dev/null || true
psql_su() { su postgres -c "psql -v ON_ERROR_STOP=1 -qtA $*"; }
psql_su "-c \"SELECT 1 FROM pg_roles WHERE rolname = 'mediware'\"" | grep -q 1 ||
  psql_su "-c \"CREATE ROLE mediware LOGIN PASSWORD 'mediware'\""
psql_su "-c \"SELECT 1 FROM pg_database WHERE datname = 'mediware'\"" | grep -q 1 ||
  psql_su "-c \"CREATE DATABASE mediware OWNER mediware\""
export PGPASSWORD=mediware
db() { psql -h 127.0.0.1 -U mediware -d mediware -v ON_ERROR_STOP=1 -qtA "$@"; }
if [ "${FRESH_DB:-0}" = 1 ] || [ "$(db -c "SELECT to_regclass('item') IS NULL")" = t ]; then
  db -f db/schema.sql -f db/sample.sql >/dev/null
fi

# The site: fastcgi-mono-server4 with nginx in front.
mkdir -p .run/tmp
[ -f .run/fastcgi.pid ] && kill "$(cat .run/fastcgi.pid)" 2>/dev/null || true
[ -f .run/nginx.pid ] && kill "$(cat .run/nginx.pid)" 2>/dev/null || true
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$ROOT"/src/ /socket=tcp:127.0.0.1:"$FCGI_PORT" \
  >.run/fastcgi.log 2>&1 </dev/null &
echo $! >.run/fastcgi.pid
sed "s|@PORT@|$PORT|; s|@FCGI_PORT@|$FCGI_PORT|; s|@ROOT@|$ROOT|" host/nginx.conf >.run/nginx.conf
nginx -p "$ROOT/.run/" -c "$ROOT/.run/nginx.conf"
for _ in $(seq 60); do
  curl -fs -o /dev/null "http://127.0.0.1:$PORT/Login.aspx" && break
  sleep 1
done
curl -fs -o /dev/null "http://127.0.0.1:$PORT/Login.aspx"
echo "Site: http://127.0.0.1:$PORT/Indent/OutletOpeningStockEntry.aspx?ItemId=I001&Calfrom=ItemMaster"
