#!/usr/bin/env bash
# Builds the page and serves http://127.0.0.1:8080/IP/DiscountVoucherSearch.aspx: PostgreSQL (schema and
# sample data), fastcgi-mono-server4 and nginx, all on 127.0.0.1.
#   ./run.sh        serve until stopped (Ctrl-C)
#   ./run.sh test   serve, run the tests, then stop
set -euo pipefail
cd "$(dirname "$0")"
top=$PWD
state=/tmp/discount-voucher-search
pgbin=$(ls -d /usr/lib/postgresql/*/bin | tail -n 1)
as_postgres=()
[ "$(id -u)" = 0 ] && as_postgres=(runuser -u postgres --)

dotnet build src/App.vbproj -nologo -v q

stop() {
    kill $(jobs -p) 2>/dev/null || true
    "${as_postgres[@]}" "$pgbin/pg_ctl" -D "$state/pg" -m fast stop >/dev/null 2>&1 || true
}
trap stop EXIT
trap 'exit 130' INT TERM

stop
rm -rf "$state" && mkdir -p "$state"
[ "$(id -u)" = 0 ] && chown postgres "$state"
"${as_postgres[@]}" "$pgbin/initdb" -D "$state/pg" -A trust -U postgres >/dev/null
"${as_postgres[@]}" "$pgbin/pg_ctl" -D "$state/pg" -o "-h 127.0.0.1 -p 5433 -k $state" -l "$state/pg.log" -w start >/dev/null
psql -q -h 127.0.0.1 -p 5433 -U postgres -c 'CREATE DATABASE dvs'
psql -q -h 127.0.0.1 -p 5433 -U postgres -d dvs -v ON_ERROR_STOP=1 -f db/schema.sql -f db/data.sql

fastcgi-mono-server4 /applications=/:"$top/src/" /socket=tcp:127.0.0.1:9081 >"$state/fastcgi.log" 2>&1 &
cat >"$state/nginx.conf" <<CONF
daemon off;
pid $state/nginx.pid;
error_log $state/nginx.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:8080;
        root $top/src;
        location / {
            fastcgi_pass 127.0.0.1:9081;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
nginx -c "$state/nginx.conf" -p "$state" &

url=http://127.0.0.1:8080/IP/DiscountVoucherSearch.aspx
for _ in $(seq 60); do
    curl -sf -o /dev/null "$url" && break
    sleep 2
done
if [ "${1:-}" = test ]; then
    dotnet test tests/App.Tests.vbproj -nologo
else
    echo "Serving $url (Ctrl-C stops)"
    wait
fi
