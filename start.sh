#!/usr/bin/env bash
# Starts PostgreSQL (creating the laundry database and its schema when missing), builds the site and
# serves src/ with fastcgi-mono-server4 behind nginx on 127.0.0.1:$PORT.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-9000}
run=/tmp/laundry-site
mkdir -p $run

pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
sql() { su postgres -c "psql -tAc \"$1\""; }
[ "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'laundry'")" = 1 ] || sql "CREATE ROLE laundry LOGIN PASSWORD 'laundry'"
[ "$(sql "SELECT 1 FROM pg_database WHERE datname = 'laundry'")" = 1 ] || sql "CREATE DATABASE laundry OWNER laundry"
PGPASSWORD=laundry PGOPTIONS=--client-min-messages=warning psql -h localhost -U laundry -d laundry -q -f src/schema.sql

dotnet build src/App.vbproj -nologo -v q

[ -f $run/nginx.pid ] && nginx -c $run/nginx.conf -s quit 2>/dev/null || true
pkill -f "fastcgi-mono-server4.exe .*/socket=tcp:127.0.0.1:$FASTCGI_PORT" || true
sleep 1
nohup fastcgi-mono-server4 /applications=/:$PWD/src/ /socket=tcp:127.0.0.1:$FASTCGI_PORT >$run/fastcgi.log 2>&1 &
cat >$run/nginx.conf <<EOF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $PWD/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
EOF
nginx -c $run/nginx.conf
timeout 60 sh -c "until curl -sf -o /dev/null http://127.0.0.1:$PORT/Login.aspx; do sleep 1; done"
echo "Sign in at http://127.0.0.1:$PORT/Login.aspx"
