#!/usr/bin/env bash
# Builds the site and starts it on this machine: PostgreSQL (port 5433, database housekeeping,
# schema db/schema.sql), fastcgi-mono-server4 (port 9000) and nginx (http://127.0.0.1:8080).
set -euo pipefail
cd "$(dirname "$0")/.."
root=$(pwd)
bash tools/install.sh
dotnet build src/App.vbproj -nologo -v q

run=$root/.run
pgdata=/tmp/hk-pending-cleaning-pg
pgbin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
mkdir -p "$run"

# PostgreSQL: created with the schema on first start, kept after that.
if [ ! -s "$pgdata/PG_VERSION" ]; then
  mkdir -p "$pgdata" && chown postgres "$pgdata"
  runuser -u postgres -- "$pgbin/initdb" -D "$pgdata" -U postgres --auth=trust >/dev/null
  created=1
fi
if ! runuser -u postgres -- "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null 2>&1; then
  runuser -u postgres -- "$pgbin/pg_ctl" -D "$pgdata" -l "$pgdata/server.log" -w \
    -o "-p 5433 -k /tmp -c listen_addresses=127.0.0.1" start >/dev/null
fi
if [ -n "${created:-}" ]; then
  psql -h 127.0.0.1 -p 5433 -U postgres -q -c "CREATE DATABASE housekeeping"
  psql -h 127.0.0.1 -p 5433 -U postgres -q -v ON_ERROR_STOP=1 -d housekeeping -f db/schema.sql
fi

# The ASP.NET host, restarted so that it loads the new build.
if [ -f "$run/fastcgi.pid" ]; then kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true; sleep 1; fi
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >"$run/fastcgi.log" 2>&1 &
echo $! >"$run/fastcgi.pid"

if [ -f "$run/nginx.pid" ]; then nginx -p "$root/" -c tools/nginx.conf -s stop 2>/dev/null || true; sleep 1; fi
nginx -p "$root/" -c tools/nginx.conf

url=http://127.0.0.1:8080/HK/PendingCleaningRequest.aspx
for _ in $(seq 1 60); do
  curl -fs -o /dev/null "$url" && { echo "$url"; exit 0; }
  sleep 1
done
echo "the page did not answer; see $run/fastcgi.log" >&2
exit 1
