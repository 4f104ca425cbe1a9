#!/usr/bin/env bash
# Builds the site and serves it on http://127.0.0.1:$PORT (default 8080): PostgreSQL,
# fastcgi-mono-server4 on $PORT+1 and nginx in front. Running it again restarts the site.
set -e
cd "$(dirname "$0")"
root=$PWD run=$PWD/.run port=${PORT:-8080}
mkdir -p "$run"
dotnet build src/App.vbproj -nologo -v q
pg_ctlcluster 15 main start 2>/dev/null || true
sql() { runuser -u postgres -- psql -qtAc "$1"; }
[ "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'tradefinance'")" ] || sql "CREATE ROLE tradefinance LOGIN PASSWORD 'tradefinance'"
[ "$(sql "SELECT 1 FROM pg_database WHERE datname = 'tradefinance'")" ] || sql "CREATE DATABASE tradefinance OWNER tradefinance"
PGPASSWORD=tradefinance PGOPTIONS='-c client_min_messages=warning' psql -qh localhost -U tradefinance -f src/App_Data/TradeFinance.sql
for p in "$run"/*.pid; do [ -f "$p" ] && { kill "$(cat "$p")" 2>/dev/null || true; }; rm -f "$p"; done; sleep 1
PATH=$root/stubs:$PATH MONO_IOMAP=all setsid fastcgi-mono-server4 /applications=/:"$root/src" \
  /socket=tcp:127.0.0.1:$((port + 1)) </dev/null >"$run/mono.log" 2>&1 &
echo $! >"$run/mono.pid"
cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:$port;
    root $root/src;
    location / {
      fastcgi_pass 127.0.0.1:$((port + 1));
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
nginx -c "$run/nginx.conf" </dev/null >/dev/null 2>&1
url=http://127.0.0.1:$port/PendingLC.aspx
for i in $(seq 120); do curl -sfo /dev/null -m 60 "$url" && break; sleep 1; done
echo "$url"
