#!/usr/bin/env bash
# Starts the store (a PostgreSQL cluster in .run/pg, seeded on first start), the page under
# fastcgi-mono-server4 and nginx in front of it, all on 127.0.0.1, and prints the page's address.
# With --reset the store is loaded anew from db/schema.sql and db/seed.sql.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
run="$root/.run"
pgbin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
mkdir -p "$run/tmp"
as_pg() { runuser -u postgres -- "$@"; }
if [ ! -d "$run/pg" ]; then
    install -d -o postgres -m 700 "$run/pg"
    as_pg "$pgbin/initdb" -D "$run/pg" -A trust -U postgres >/dev/null
    fresh=1
fi
chown postgres "$run"
as_pg "$pgbin/pg_ctl" -D "$run/pg" -l "$run/pg.log" -w -o "-p 5433 -k $run -c listen_addresses=127.0.0.1" status >/dev/null 2>&1 ||
    as_pg "$pgbin/pg_ctl" -D "$run/pg" -l "$run/pg.log" -w -o "-p 5433 -k $run -c listen_addresses=127.0.0.1" start >/dev/null
if [ -n "${fresh:-}" ]; then
    psql -q -h 127.0.0.1 -p 5433 -U postgres -c "CREATE ROLE cas LOGIN PASSWORD 'cas'" -c "CREATE DATABASE cas OWNER cas"
fi
if [ -n "${fresh:-}" ] || [ "${1:-}" = --reset ]; then
    psql -q -h 127.0.0.1 -p 5433 -U cas -d cas -c "DROP SCHEMA public CASCADE" -c "CREATE SCHEMA public" 2>/dev/null
    for f in schema seed; do psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -p 5433 -U cas -d cas -f "$root/db/$f.sql"; done
fi
if ! pgrep -f "fastcgi-mono-server4.*$root/site" >/dev/null; then
    LANG=C nohup fastcgi-mono-server4 --applications=/:"$root/site" --socket=tcp:127.0.0.1:9000 >"$run/mono.log" 2>&1 &
fi
[ -f "$run/nginx.pid" ] && kill -0 "$(cat "$run/nginx.pid")" 2>/dev/null || nginx -p "$run/" -c "$root/conf/nginx.conf"
for _ in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/SignIn.axd && break; sleep 1; done
echo "Sign in: http://127.0.0.1:8080/SignIn.axd?UserCode=N001&OutletCode=W1&IpNo=IP1001&Pt_No=PT1001"
