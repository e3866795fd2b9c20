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

# Writes the barcode font's WOFF file out as TrueType, which System.Drawing draws from: the sfnt
# header, the table directory and the tables, each inflated where WOFF compressed it.
barcode_font() {
    mkdir -p "$RUN/fonts"
    python3 - "$ROOT/src/node_modules/@fontsource/libre-barcode-39/files/libre-barcode-39-latin-400-normal.woff" \
        "$RUN/fonts/LibreBarcode39.ttf" <<'PY'
import struct, sys, zlib
woff = open(sys.argv[1], "rb").read()
flavor, _, count = struct.unpack_from(">IIH", woff, 4)
power = 1 << (count.bit_length() - 1)
header = struct.pack(">IHHHH", flavor, count, power * 16, power.bit_length() - 1, (count - power) * 16)
directory, tables = b"", b""
for i in range(count):
    tag, offset, compressed, length, checksum = struct.unpack_from(">4sIIII", woff, 44 + 20 * i)
    table = woff[offset:offset + compressed]
    if compressed < length:
        table = zlib.decompress(table)
    directory += struct.pack(">4sIII", tag, checksum, 12 + 16 * count + len(tables), length)
    tables += table + b"\0" * (-length % 4)
open(sys.argv[2], "wb").write(header + directory + tables)
PY
}

# Fills in a template of host/ as .run/<name>.
fill() {
    sed -e "s|@RUN@|$RUN|g" -e "s|@SITE@|$ROOT/src|g" -e "s|@SITE_PORT@|$SITE_PORT|g" \
        -e "s|@FASTCGI_PORT@|$FASTCGI_PORT|g" "$ROOT/host/$1" > "$RUN/$1"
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
    barcode_font
    fill fonts.conf
    FONTCONFIG_FILE="$RUN/fonts.conf" fastcgi-mono-server4 "/applications=/:$ROOT/src" "/socket=tcp:127.0.0.1:$FASTCGI_PORT" > "$RUN/fastcgi.log" 2>&1 &
    echo $! > "$RUN/fastcgi.pid"
    fill nginx.conf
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
    # The services' outage is tested with their stand-in stopped.
    stop_stubs
    dotnet test "$ROOT/tests/DALVATIA.Tests.vbproj" --no-build --filter "Category=ServiceDown"
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test) test_all ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
