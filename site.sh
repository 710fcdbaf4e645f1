#!/bin/bash
# bash site.sh start: installs what is missing (as root), builds, starts PostgreSQL, the Mono FastCGI
#   server and nginx on 127.0.0.1, and serves the site until stopped with Ctrl+C.
# bash site.sh test: the same, then loads tests/seed.sql (it empties the tables first), runs the
#   tests and stops the site.
set -euo pipefail
cd "$(dirname "$0")"
export SITE_DIR=$PWD/src PORT=${PORT:-8080} FCGI_PORT=${FCGI_PORT:-9000} MONO_IOMAP=all
export SITE_URL=http://127.0.0.1:$PORT RUN=$PWD/.run PGOPTIONS=--client-min-messages=warning
missing=""
for p in postgresql nginx mono-fastcgi-server4 libmono-system-web-extensions4.0-cil llvm; do
    dpkg -s $p >/dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
    apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $missing
fi
dotnet build src/App.vbproj

pg_ctlcluster 15 main start 2>/dev/null || pg_ctlcluster 15 main status >/dev/null
if [ -z "$(su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'cas'\"")" ]; then
    su postgres -c "psql -c \"CREATE ROLE cas LOGIN PASSWORD 'cas'\" -c 'CREATE DATABASE cas OWNER cas'"
fi
export PGPASSWORD=cas
psql -q -h 127.0.0.1 -U cas -v ON_ERROR_STOP=1 -f src/schema.sql cas

mkdir -p "$RUN/tmp"
cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/tmp/body;
    fastcgi_temp_path $RUN/tmp/fastcgi;
    proxy_temp_path $RUN/tmp/proxy;
    uwsgi_temp_path $RUN/tmp/uwsgi;
    scgi_temp_path $RUN/tmp/scgi;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE_DIR;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null' EXIT
fastcgi-mono-server4 /applications=/:$SITE_DIR/ /socket=tcp:127.0.0.1:$FCGI_PORT > "$RUN/fastcgi.log" 2>&1 &
nginx -c "$RUN/nginx.conf" &
for i in $(seq 60); do
    curl -sf -o /dev/null "$SITE_URL/Login.aspx" && break
    sleep 1
done

if [ "${1:-}" = test ]; then
    psql -q -h 127.0.0.1 -U cas -v ON_ERROR_STOP=1 -f tests/seed.sql cas
    dotnet test tests/Tests.vbproj
else
    echo "Open $SITE_URL/PAssessment/AssessmentRateIncreaseList.aspx (Ctrl+C stops the site)"
    wait
fi
