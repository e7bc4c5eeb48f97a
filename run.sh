#!/usr/bin/env bash
# Builds the billing page and starts its own PostgreSQL, fastcgi-mono-server4 and nginx on 127.0.0.1.
#   ./run.sh        start, print the sign-in URL, stop everything on Ctrl-C
#   ./run.sh test   start, run the tests, stop; ends with "N passed, N failed"
# Settings: WEB_PORT (default 8089), FCGI_PORT (default 9089); the database port is the one in site/web.config.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
RUN=$ROOT/.run
WEB_PORT=${WEB_PORT:-8089}
FCGI_PORT=${FCGI_PORT:-9089}
DB_PORT=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' "$ROOT/site/web.config")
PGBIN=/usr/lib/postgresql/15/bin
export SITE_URL=http://127.0.0.1:$WEB_PORT

as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

stop() {
    [ -f "$RUN/nginx.pid" ] && nginx -p "$RUN" -c "$RUN/nginx.conf" -s stop 2>/dev/null || true
    [ -n "${FCGI_PID:-}" ] && kill "$FCGI_PID" 2>/dev/null || true
    [ -f "${PGDIR:-/nonexistent}/postmaster.pid" ] && as_pg "$PGBIN/pg_ctl" -D "$PGDIR" -m fast stop >/dev/null || true
    [ -n "${PGDIR:-}" ] && rm -rf "$PGDIR" || true
}
trap stop EXIT
trap 'exit 130' INT TERM

# The tests build App.dll too: build them before the site starts (the site stops when bin/ changes).
PROJECT=src/App.vbproj
[ "${1:-}" = test ] && PROJECT=tests/Tests.vbproj
dotnet build "$ROOT/$PROJECT" -nologo -v:q -clp:ErrorsOnly

rm -rf "$RUN" && mkdir -p "$RUN"
# PostgreSQL's own cluster, in a folder its user can reach (as root the server runs as postgres).
PGDIR=$(mktemp -d /tmp/casualty-billing-pg.XXXXXX)
[ "$(id -u)" = 0 ] && chown postgres "$PGDIR"
as_pg "$PGBIN/initdb" -D "$PGDIR" -U billing --auth=trust >/dev/null
as_pg "$PGBIN/pg_ctl" -D "$PGDIR" -l "$PGDIR/postgres.log" -o "-k $PGDIR -h 127.0.0.1 -p $DB_PORT" -w start >/dev/null
psql -q -h 127.0.0.1 -p "$DB_PORT" -U billing -d postgres -c "CREATE DATABASE billing"
psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -p "$DB_PORT" -U billing -d billing -f "$ROOT/db/schema.sql" -f "$ROOT/stubs/masterdata.sql"

(cd "$ROOT/site" && exec fastcgi-mono-server4 /applications=/:"$ROOT/site/" /socket=tcp:127.0.0.1:"$FCGI_PORT" >"$RUN/fastcgi.log" 2>&1) &
FCGI_PID=$!
cat >"$RUN/nginx.conf" <<CONF
$([ "$(id -u)" = 0 ] && echo "user root;")
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $RUN/client_body;
    proxy_temp_path $RUN/proxy;
    fastcgi_temp_path $RUN/fastcgi;
    uwsgi_temp_path $RUN/uwsgi;
    scgi_temp_path $RUN/scgi;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $ROOT/site;
        location /javascript/ { alias /usr/share/javascript/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
nginx -p "$RUN" -c "$RUN/nginx.conf"
for _ in $(seq 60); do
    curl -sf -o /dev/null "$SITE_URL/Login.aspx" && break
    sleep 1
done

if [ "${1:-}" = test ]; then
    set +e
    dotnet test "$ROOT/tests/Tests.vbproj" --no-build -nologo 2>&1 | tee "$RUN/test.log"
    code=${PIPESTATUS[0]}
    passed=$(sed -n 's/.*Passed: *\([0-9]*\).*/\1/p' "$RUN/test.log" | tail -1)
    failed=$(sed -n 's/.*Failed: *\([0-9]*\),.*/\1/p' "$RUN/test.log" | tail -1)
    echo "${passed:-0} passed, ${failed:-0} failed"
    exit "$code"
fi
echo "Sign in at $SITE_URL/Login.aspx (Ctrl-C stops)"
wait "$FCGI_PID"
