#!/usr/bin/env bash
# bash run.sh start: builds, starts PostgreSQL with the schema loaded, serves the site and waits.
# bash run.sh test: the same, then runs all tests.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD RUN=/tmp/dietary-run PG_PORT=55432 FCGI_PORT=9089 PORT=8089
PG=/usr/lib/postgresql/15/bin

dotnet build src/App.vbproj -nologo -v q

pkill -f "nginx -c $RUN/nginx.conf" || true
pkill -f "fastcgi-mono-server4.exe .*tcp:127.0.0.1:$FCGI_PORT" || true
runuser -u postgres -- $PG/pg_ctl -D $RUN/pg stop -m immediate >/dev/null 2>&1 || true
rm -rf $RUN && mkdir -p $RUN/pg && chown postgres $RUN/pg
runuser -u postgres -- $PG/initdb -D $RUN/pg -A trust -U postgres >/dev/null
runuser -u postgres -- $PG/pg_ctl -D $RUN/pg -l $RUN/pg/server.log -w start \
  -o "-c listen_addresses=127.0.0.1 -c port=$PG_PORT -c unix_socket_directories=$RUN/pg" >/dev/null
psql -h 127.0.0.1 -p $PG_PORT -U postgres -q -c "CREATE ROLE dietary LOGIN PASSWORD 'dietary'" -c "CREATE DATABASE dietary OWNER dietary"
psql -h 127.0.0.1 -p $PG_PORT -U dietary -d dietary -q -v ON_ERROR_STOP=1 -f src/App_Data/Schema.sql

cat > $RUN/nginx.conf <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $RUN/nginx-body;
  fastcgi_temp_path $RUN/nginx-fastcgi;
  proxy_temp_path $RUN/nginx-proxy;
  uwsgi_temp_path $RUN/nginx-uwsgi;
  scgi_temp_path $RUN/nginx-scgi;
  server {
    listen 127.0.0.1:$PORT;
    root $ROOT/src;
    rewrite "(?i)^/img/(.*)\$" /img/\$1;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:$FCGI_PORT;
    }
  }
}
CONF
fastcgi-mono-server4 /applications=/:$ROOT/src/ /socket=tcp:127.0.0.1:$FCGI_PORT >$RUN/fastcgi.log 2>&1 &
nginx -c $RUN/nginx.conf
curl -s -o /dev/null --retry 30 --retry-connrefused --retry-delay 1 http://127.0.0.1:$PORT/Dietary/DietaryHome.aspx || true

case "${1:-start}" in
  test) dotnet test tests/Tests.vbproj -nologo ;;
  *) echo "Serving http://127.0.0.1:$PORT/Dietary/DietaryHome.aspx"
     echo "Sign in: http://127.0.0.1:$PORT/SignIn.axd?UserCode=U1&Outletcode=NS1&HoCode=H1"
     wait ;;
esac
