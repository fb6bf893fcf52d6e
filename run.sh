#!/usr/bin/env bash
# bash run.sh start: builds, starts PostgreSQL with the schema loaded, serves the site and waits.
# bash run.sh test: the same, then runs all tests.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD RUN=/tmp/dietary-run PG_PORT=55432 FCGI_PORT=9089 PORT=8089
PG=/usr/lib/postgresql/15/bin
export MONO_IOMAP=all

dotnet build src/App.vbproj -nologo -v q

runuser -u postgres -- $PG/pg_ctl -D $RUN/pg stop -m immediate >/dev/null 2>&1 || true
rm -rf $RUN && mkdir -p $RUN/pg && chown postgres $RUN/pg
runuser -u postgres -- $PG/initdb -D $RUN/pg -A trust -U postgres >/dev/null
runuser -u postgres -- $PG/pg_ctl -D $RUN/pg -l $RUN/pg/server.log -w start \
  -o "-c listen_addresses=127.0.0.1 -c port=$PG_PORT -c unix_socket_directories=$RUN/pg" >/dev/null
psql -h 127.0.0.1 -p $PG_PORT -U postgres -q -c "CREATE ROLE dietary LOGIN PASSWORD 'dietary'" -c "CREATE DATABASE dietary OWNER dietary"
psql -h 127.0.0.1 -p $PG_PORT -U dietary -d dietary -q -v ON_ERROR_STOP=1 -f src/App_Data/Schema.sql

case "${1:-start}" in
  test) dotnet test tests/Tests.vbproj -nologo ;;
  *) echo "PostgreSQL on 127.0.0.1:$PG_PORT"; sleep infinity ;;
esac
