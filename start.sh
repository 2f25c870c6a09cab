#!/usr/bin/env bash
# Builds the site, starts PostgreSQL (creating the database and loading its schema when they are missing),
# fastcgi-mono-server4 and nginx on 127.0.0.1:8080, and prints the page's URL.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj
mkdir -p .run

if ! pg_isready -q -h 127.0.0.1; then
    pg_ctlcluster "$(ls /etc/postgresql | sort -V | tail -n 1)" main start
fi
until pg_isready -q -h 127.0.0.1; do sleep 1; done
sql() { runuser -u postgres -- psql -tAc "$1"; }
if [ -z "$(sql "SELECT 1 FROM pg_database WHERE datname = 'cas'")" ]; then
    [ -n "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'cas'")" ] || sql "CREATE ROLE cas LOGIN PASSWORD 'cas'"
    sql "CREATE DATABASE cas OWNER cas"
    PGPASSWORD=cas psql -q -h 127.0.0.1 -U cas -d cas -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
fi

for pid in .run/mono.pid .run/nginx.pid; do
    if [ -f $pid ]; then kill "$(cat $pid)" 2>/dev/null || true; rm -f $pid; fi
done
sleep 1
nohup fastcgi-mono-server4 --applications=/:"$PWD/src" --socket=tcp:127.0.0.1:9000 > .run/mono.log 2>&1 &
echo $! > .run/mono.pid
nginx -p "$PWD/" -c nginx.conf
url=http://127.0.0.1:8080/Collection/UserCashCloseShift.aspx
for i in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:8080/Login.aspx" && break
    sleep 1
done
echo "Sign in at http://127.0.0.1:8080/Login.aspx, then use $url"
