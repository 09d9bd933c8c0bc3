#!/usr/bin/env bash
# Starts the Insurance desk on http://127.0.0.1:8080: PostgreSQL (loading db/schema.sql into an
# empty database), fastcgi-mono-server4 for src/ with stubs/ first on PATH, and nginx.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
export MONO_IOMAP=all

service postgresql start >/dev/null
until su postgres -c "pg_isready -q"; do sleep 1; done
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'insurance'\"" | grep -q 1; then
    su postgres -c "psql -qc \"CREATE ROLE insurance LOGIN PASSWORD 'insurance'\""
fi
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'insurance'\"" | grep -q 1; then
    su postgres -c "createdb -O insurance insurance"
    PGPASSWORD=insurance psql -q -h 127.0.0.1 -U insurance -d insurance -v ON_ERROR_STOP=1 -f db/schema.sql
fi

# The sign-in stand-in is served inside the application, so that it shares the session.
ln -sfn ../stubs src/stubs
mkdir -p run
[ -f run/nginx.pid ] && nginx -p "$root/" -c conf/nginx.conf -s stop 2>/dev/null || true
[ -f run/fastcgi.pid ] && kill "$(cat run/fastcgi.pid)" 2>/dev/null || true
sleep 1
PATH="$root/stubs:$PATH" nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 \
    > run/fastcgi.log 2>&1 &
echo $! > run/fastcgi.pid
nginx -p "$root/" -c conf/nginx.conf
for i in $(seq 120); do curl -sf -o /dev/null http://127.0.0.1:8080/stubs/SignIn.aspx && break; sleep 1; done
echo "Sign in at http://127.0.0.1:8080/stubs/SignIn.aspx"
