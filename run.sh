#!/bin/bash
# ./run.sh start: builds and serves the Patient Credit Limit Setting page until Ctrl-C.
# ./run.sh test:  builds, serves it in the background and runs the tests against it.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
SITE=http://127.0.0.1:8080/OP/PatientCreditLimitSetting.aspx

prepare() {
    local missing=""
    for package in mono-complete mono-fastcgi-server4 nginx-light postgresql libjs-jquery binutils-mingw-w64-x86-64 curl; do
        dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
    done
    if [ -n "$missing" ]; then
        apt-get update
        DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
    fi
    if ! pg_isready -q; then
        # A machine image can keep a stopped server's socket lock, naming a PID that another process has now.
        pidof postgres >/dev/null || rm -f /var/run/postgresql/.s.PGSQL.*.lock
        service postgresql start
    fi
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'mediware'\"" | grep -q 1 ||
        su postgres -c "psql -c \"CREATE ROLE mediware LOGIN PASSWORD 'mediware'\""
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'mediware'\"" | grep -q 1 ||
        su postgres -c "createdb -O mediware mediware"
    PGPASSWORD=mediware psql -h 127.0.0.1 -U mediware -d mediware -q -v ON_ERROR_STOP=1 -f src/Database/schema.sql
    dotnet build src/App.vbproj
}

serve() {
    fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9000 &
    FASTCGI=$!
    nginx -c "$ROOT/nginx.conf" &
    NGINX=$!
    trap 'kill $NGINX $FASTCGI 2>/dev/null; wait' EXIT
    trap 'exit 130' INT TERM
    for _ in $(seq 60); do
        curl -sf -o /dev/null "$SITE" && return
        sleep 1
    done
    echo "the site did not answer at $SITE" >&2
    return 1
}

case "${1:-}" in
    start)
        prepare
        serve
        echo "Serving $SITE (Ctrl-C stops)"
        wait
        ;;
    test)
        prepare
        serve
        dotnet test tests/App.Tests.vbproj
        ;;
    *)
        echo "usage: $0 start|test" >&2
        exit 2
        ;;
esac
