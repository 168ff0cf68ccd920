#!/usr/bin/env bash
# ./run.sh test: builds and runs the tests under xvfb-run. ./run.sh start: opens the screen through
# the example on $DISPLAY. Both first start a MariaDB on 127.0.0.1 with src/schema.sql loaded where
# none runs; its files lie in .db/.
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
port=${ADPOSTING_DB_PORT:-3307}
export ADPOSTING_DB=${ADPOSTING_DB:-"Server=127.0.0.1;Port=$port;Database=adposting;Uid=adposting;Pwd=adposting;SslMode=None"}
db=$PWD/.db
me=$(id -un)
if ! mariadb-admin --socket="$db/sock" -u"$me" ping >/dev/null 2>&1; then
  mkdir -p "$db"
  [ -d "$db/data" ] || mariadb-install-db --user="$me" --datadir="$db/data" >"$db/log" 2>&1
  mariadbd --no-defaults --user="$me" --datadir="$db/data" --socket="$db/sock" \
    --skip-name-resolve --bind-address=127.0.0.1 --port="$port" >>"$db/log" 2>&1 &
  for _ in $(seq 60); do mariadb-admin --socket="$db/sock" -u"$me" ping >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb --socket="$db/sock" -u"$me" <<'SQL'
CREATE DATABASE IF NOT EXISTS adposting;
CREATE USER IF NOT EXISTS adposting@'%' IDENTIFIED BY 'adposting';
GRANT ALL ON adposting.* TO adposting@'%';
SQL
mariadb --socket="$db/sock" -u"$me" adposting <src/schema.sql
case "${1:-}" in
  test) xvfb-run -a -s "-screen 0 1024x768x24" sh -c 'openbox & dotnet test tests' ;;
  start) dotnet build example && mono example/bin/Debug/net48/ADPostingHost.exe "$ADPOSTING_DB" ;;
  *) echo "usage: $0 test|start" >&2; exit 2 ;;
esac
