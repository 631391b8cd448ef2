#!/usr/bin/env bash
# ./site.sh start | stop | test: builds and serves PP/Login.aspx on http://127.0.0.1:8080 (nginx -> fastcgi-mono-server4 -> MariaDB).
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
mkdir -p .run

install() {
    local missing=()
    command -v mono >/dev/null || missing+=(mono-runtime)
    [ -d /usr/lib/mono/gac/System.Web ] || missing+=(libmono-system-web4.0-cil)
    [ -d /usr/lib/mono/gac/System.Web.Extensions ] || missing+=(libmono-system-web-extensions4.0-cil)
    [ -d /usr/lib/mono/gac/System.Web.Services ] || missing+=(libmono-system-web-services4.0-cil)
    command -v fastcgi-mono-server4 >/dev/null || missing+=(mono-fastcgi-server4)
    command -v nginx >/dev/null || missing+=(nginx)
    command -v mariadbd >/dev/null || missing+=(mariadb-server)
    command -v x86_64-w64-mingw32-windres >/dev/null || missing+=(binutils-mingw-w64-x86-64)
    command -v curl >/dev/null || missing+=(curl)
    if [ ${#missing[@]} -gt 0 ]; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${missing[@]}"
    fi
}

wait_for() {
    for _ in $(seq 1 60); do
        if eval "$1" >/dev/null 2>&1; then return 0; fi
        sleep 1
    done
    echo "gave up waiting for: $1" >&2
    return 1
}

start() {
    install
    if ! mariadb -e 'SELECT 1' >/dev/null 2>&1; then
        service mariadb start
        touch .run/mariadb-started
    fi
    mariadb -e "CREATE DATABASE IF NOT EXISTS portal;
        CREATE USER IF NOT EXISTS 'portal'@'localhost' IDENTIFIED BY 'portal';
        GRANT ALL ON portal.* TO 'portal'@'localhost';"
    mariadb portal < db/schema.sql
    dotnet build src/App.vbproj -nologo -v q
    stop_site
    nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9001 > .run/fastcgi.log 2>&1 &
    echo $! > .run/fastcgi.pid
    nginx -p "$root/" -c "$root/deploy/nginx.conf"
    wait_for "curl -sf http://127.0.0.1:8080/PP/Login.aspx"
    echo "http://127.0.0.1:8080/PP/Login.aspx"
}

stop_site() {
    [ -f .run/nginx.pid ] && nginx -p "$root/" -c "$root/deploy/nginx.conf" -s stop 2>/dev/null || true
    [ -f .run/fastcgi.pid ] && kill "$(cat .run/fastcgi.pid)" 2>/dev/null || true
    rm -f .run/fastcgi.pid
}

stop() {
    stop_site
    if [ -f .run/mariadb-started ]; then
        service mariadb stop
        rm -f .run/mariadb-started
    fi
}

run_tests() {
    trap stop EXIT
    start
    mariadb portal < tests/data.sql
    dotnet test tests/Tests.vbproj -nologo
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test) run_tests ;;
    *) echo "usage: ./site.sh start|stop|test" >&2; exit 2 ;;
esac
