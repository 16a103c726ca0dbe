#!/usr/bin/env bash
# Starts the patient profile page: builds it, starts PostgreSQL (creating and loading the database when missing),
# the SMS gateway stand-in, fastcgi-mono-server4 and nginx on 127.0.0.1, and prints the sign-in URL.
#   bash start.sh        start (FRESH_DB=1: drop and reload the database first)
#   bash start.sh stop   stop all that it started
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
run=/tmp/userprofile
site=http://127.0.0.1:8090

stop_services() {
    for name in nginx fastcgi sms; do
        if [ -f "$run/$name.pid" ]; then
            kill "$(cat "$run/$name.pid")" 2>/dev/null || true
            rm -f "$run/$name.pid"
        fi
    done
}

stop() {
    stop_services
    if [ -f "$run/postgresql.started" ]; then
        pg_ctlcluster "$(cat "$run/postgresql.started")" main stop
        rm -f "$run/postgresql.started"
    fi
}

if [ "${1:-}" = stop ]; then stop; exit 0; fi
stop_services
mkdir -p "$run/mail"

echo "== build"
dotnet build "$here/src/App.vbproj" -nologo -v q
dotnet build "$here/stubs/SmsGateway/SmsGateway.vbproj" -nologo -v q -o "$run/sms-bin"

echo "== PostgreSQL"
version=$(ls /usr/lib/postgresql | sort -V | tail -n 1)
pg_lsclusters -h | grep -q "^$version main" || pg_createcluster "$version" main >/dev/null
if ! pg_lsclusters -h | grep -q "^$version main .* online"; then
    pg_ctlcluster "$version" main start
    echo "$version" > "$run/postgresql.started"
fi
as_postgres() { runuser -u postgres -- psql -X -q -tA "$@"; }
if [ -z "$(as_postgres -c "SELECT 1 FROM pg_roles WHERE rolname = 'userprofile'")" ]; then
    as_postgres -c "CREATE ROLE userprofile LOGIN PASSWORD 'userprofile'"
fi
if [ "${FRESH_DB:-0}" = 1 ]; then as_postgres -c "DROP DATABASE IF EXISTS userprofile"; fi
if [ -z "$(as_postgres -c "SELECT 1 FROM pg_database WHERE datname = 'userprofile'")" ]; then
    as_postgres -c "CREATE DATABASE userprofile OWNER userprofile"
    PGPASSWORD=userprofile psql -X -q -h 127.0.0.1 -U userprofile -d userprofile -v ON_ERROR_STOP=1 -f "$here/src/App_Data/portal.sql"
fi

echo "== services"
: > "$run/sms.log"
nohup dotnet "$run/sms-bin/SmsGateway.dll" http://127.0.0.1:8092/ "$run/sms.log" > "$run/sms.out" 2>&1 &
echo $! > "$run/sms.pid"
MONO_IOMAP=all nohup fastcgi-mono-server4 --applications=/:"$here/src" --socket=tcp:127.0.0.1:9090 \
    --logfile="$run/fastcgi.log" --loglevels=Standard > "$run/fastcgi.out" 2>&1 &
echo $! > "$run/fastcgi.pid"
nohup nginx -p "$run/" -c "$here/conf/nginx.conf" > "$run/nginx.out" 2>&1 &
echo $! > "$run/nginx.pid"

for _ in $(seq 1 60); do
    if curl -s -o /dev/null -w '%{http_code}' "$site/PP/SignIn.aspx" | grep -q 400; then
        echo "== ready: sign in as the sample user at $site/PP/SignIn.aspx?user=PU0001&ho=HO1"
        echo "   mail: $run/mail/*.eml   SMS: $run/sms.log   log: $run/app.log"
        exit 0
    fi
    sleep 1
done
echo "the page did not answer; see $run/fastcgi.out and $run/nginx-error.log" >&2
exit 1
