#!/usr/bin/env bash
# Builds and starts the PO Conversion page on this machine: PostgreSQL with a cluster in .run/ (the port and
# database that site/web.config names, the schema loaded), the site under fastcgi-mono-server4, and nginx in front
# of it on 127.0.0.1:WEB_PORT (host/settings.env). Prints the page's address.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
RUN="$ROOT/.run"
source "$ROOT/host/settings.env"
CONNECTION=$(grep -o 'connectionString="[^"]*"' "$ROOT/site/web.config")
PG_PORT=$(sed 's/.*Port=\([0-9]*\).*/\1/' <<<"$CONNECTION")
PG_DATABASE=$(sed 's/.*Database=\([^;"]*\).*/\1/' <<<"$CONNECTION")
PG_BIN=$(ls -d /usr/lib/postgresql/*/bin | tail -n 1)

bash "$ROOT/host/install.sh"
dotnet build "$ROOT/src/App.vbproj" -nologo -v q
bash "$ROOT/host/stop.sh"
mkdir -p "$RUN" "$ROOT/site/App_Data"

if [ ! -f "$RUN/pgdata/PG_VERSION" ]; then
    install -d -o postgres -g postgres -m 700 "$RUN/pgdata"
    runuser -u postgres -- "$PG_BIN/initdb" -D "$RUN/pgdata" -A trust -U postgres >/dev/null
fi
runuser -u postgres -- "$PG_BIN/pg_ctl" -D "$RUN/pgdata" -l "$RUN/pgdata/server.log" -w \
    -o "-p $PG_PORT -c listen_addresses=127.0.0.1 -k $RUN/pgdata" start >/dev/null
PSQL=(psql -h 127.0.0.1 -p "$PG_PORT" -U postgres -v ON_ERROR_STOP=1 -q)
"${PSQL[@]}" -tAc "SELECT 1 FROM pg_database WHERE datname = '$PG_DATABASE'" | grep -q 1 || "${PSQL[@]}" -c "CREATE DATABASE $PG_DATABASE"
"${PSQL[@]}" -d "$PG_DATABASE" -f "$ROOT/db/schema.sql" 2>&1 | grep -v 'already exists, skipping' || true

setsid fastcgi-mono-server4 /applications=/:"$ROOT/site/" /socket=tcp:127.0.0.1:"$FASTCGI_PORT" >"$RUN/fastcgi.log" 2>&1 </dev/null &
echo $! >"$RUN/fastcgi.pid"

cat >"$RUN/nginx.conf" <<CONF
user root;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/nginx-body;
    fastcgi_temp_path $RUN/nginx-fastcgi;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $ROOT/site;
        location / {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
nginx -c "$RUN/nginx.conf"

PAGE="http://127.0.0.1:$WEB_PORT/PharmacyStore/POconversion.aspx"
for _ in $(seq 120); do
    [ "$(curl -s -o /dev/null -w '%{http_code}' "$PAGE")" = 302 ] && break
    sleep 1
done
echo "PO Conversion: $PAGE"
