#!/usr/bin/env bash
# Builds and runs the site on 127.0.0.1: ./site.sh start | stop | test
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
RUN="$ROOT/.run"
SITE_PORT=8080 FASTCGI_PORT=9000 STUBS_PORT=8091 SMTP_PORT=8025

build() {
    dotnet build "$ROOT/stubs/Stubs.vbproj" -nologo -v q
}

wait_port() {
    for _ in $(seq 120); do
        (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && return 0
        sleep 0.5
    done
    echo "nothing listens on port $1" >&2
    return 1
}

start_stubs() {
    mono "$ROOT/stubs/bin/Stubs.exe" "http://127.0.0.1:$STUBS_PORT/" > "$RUN/stubs.log" 2>&1 &
    echo $! > "$RUN/stubs.pid"
    wait_port $STUBS_PORT
}

stop_stubs() {
    end "$RUN/stubs.pid"
}

# Ends the process of a pid file and waits until it is gone.
end() {
    local pid
    pid=$(cat "$1") && rm -f "$1" || return 0
    kill "$pid" 2>/dev/null || return 0
    while kill -0 "$pid" 2>/dev/null; do sleep 0.2; done
}

start() {
    stop
    build
    rm -rf "$RUN/mail"
    start_stubs
    /usr/bin/python3 -m aiosmtpd -n -l "127.0.0.1:$SMTP_PORT" -c aiosmtpd.handlers.Mailbox "$RUN/mail" > "$RUN/smtp.log" 2>&1 &
    echo $! > "$RUN/smtp.pid"
    fastcgi-mono-server4 "/applications=/:$ROOT/src" "/socket=tcp:127.0.0.1:$FASTCGI_PORT" > "$RUN/fastcgi.log" 2>&1 &
    echo $! > "$RUN/fastcgi.pid"
    sed -e "s|@RUN@|$RUN|g" -e "s|@SITE@|$ROOT/src|g" -e "s|@SITE_PORT@|$SITE_PORT|g" \
        -e "s|@FASTCGI_PORT@|$FASTCGI_PORT|g" "$ROOT/host/nginx.conf" > "$RUN/nginx.conf"
    nginx -c "$RUN/nginx.conf" -p "$RUN" -g "daemon off;" > "$RUN/nginx.log" 2>&1 &
    wait_port $SMTP_PORT
    wait_port $FASTCGI_PORT
    wait_port $SITE_PORT
    echo "Claim confirmation: http://127.0.0.1:$SITE_PORT/index.aspx"
    echo "VIN repair history: http://127.0.0.1:$SITE_PORT/VINLookup.aspx"
}

stop() {
    mkdir -p "$RUN"
    for pidfile in "$RUN"/*.pid; do
        [ -f "$pidfile" ] && end "$pidfile"
    done
    return 0
}

test_all() {
    start
    trap stop EXIT
    export DALVATIA_URL="http://127.0.0.1:$SITE_PORT/" DALVATIA_MAIL="$RUN/mail" DALVATIA_SITE="$ROOT/src"
    dotnet test "$ROOT/tests/DALVATIA.Tests.vbproj" --filter "Category!=ServiceDown"
    # The claim service's outage is tested with its stand-in stopped.
    stop_stubs
    dotnet test "$ROOT/tests/DALVATIA.Tests.vbproj" --no-build --filter "Category=ServiceDown"
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test) test_all ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
