#!/usr/bin/env bash
# The surgery-consent site: bash site.sh start | stop | test
#   start: builds the site, starts PostgreSQL with the schema loaded, fastcgi-mono-server4 serving src/
#          and nginx on 127.0.0.1:8080, then prints the page's address.
#   stop:  stops what start started.
#   test:  start, the tests of tests/, stop.
set -euo pipefail
cd "$(dirname "$0")"

psql_admin() { runuser -u postgres -- psql -X -tAq "$@"; }

start() {
    dotnet build src/App.vbproj -nologo -v q
    dotnet build stubs/Stubs.vbproj -nologo -v q
    mkdir -p .run
    if ! service postgresql status >/dev/null 2>&1; then
        service postgresql start
        touch .run/postgresql-started
    fi
    [ "$(psql_admin -c "SELECT 1 FROM pg_roles WHERE rolname = 'surgeryconsent'")" = 1 ] ||
        psql_admin -c "CREATE ROLE surgeryconsent LOGIN PASSWORD 'surgeryconsent'"
    [ "$(psql_admin -c "SELECT 1 FROM pg_database WHERE datname = 'surgeryconsent'")" = 1 ] ||
        psql_admin -c "CREATE DATABASE surgeryconsent OWNER surgeryconsent"
    PGPASSWORD=surgeryconsent PGOPTIONS="-c client_min_messages=warning" psql -X -q -h localhost -U surgeryconsent -d surgeryconsent -f src/App_Data/Schema.sql
    fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 >.run/mono.log 2>&1 &
    echo $! >.run/mono.pid
    nginx -p "$PWD/" -c nginx.conf
    for _ in $(seq 60); do
        curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx && break
        sleep 1
    done
    echo "The page: http://127.0.0.1:8080/EMR/SurgeryConsent.aspx?DoCode=<doctor>&PT_NO=<patient>&VisitNo=<visit>&OPIP=OP"
    echo "Stop it with: bash site.sh stop"
}

stop() {
    if [ -f .run/nginx.pid ]; then nginx -p "$PWD/" -c nginx.conf -s stop || true; fi
    if [ -f .run/mono.pid ]; then kill "$(cat .run/mono.pid)" 2>/dev/null || true; rm .run/mono.pid; fi
    if [ -f .run/postgresql-started ]; then
        service postgresql stop
        rm .run/postgresql-started
    fi
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        start
        trap stop EXIT
        dotnet test tests/Tests.vbproj -nologo
        ;;
    *) echo "usage: bash site.sh start|stop|test" >&2; exit 2 ;;
esac
