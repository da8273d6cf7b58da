#!/usr/bin/env bash
# Starts a private MariaDB (datadir under .run/, 127.0.0.1 only), creates the database and loads
# db/schema.sql when it is new, builds the page, then starts fastcgi-mono-server4 and nginx on
# 127.0.0.1. With --fresh the database is dropped and loaded again.
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
run=$top/.run
DBPORT=3307 FCGIPORT=9001 WEBPORT=${WEBPORT:-8080}
mkdir -p "$run"

if [ ! -d "$run/mysql" ]; then
  mariadb-install-db --no-defaults --user=root --datadir="$run/mysql" --auth-root-authentication-method=socket >"$run/mariadb-install.log" 2>&1
fi
if ! mariadb-admin --no-defaults --socket="$run/mysql.sock" ping >/dev/null 2>&1; then
  mariadbd --no-defaults --user=root --datadir="$run/mysql" --socket="$run/mysql.sock" --pid-file="$run/mysql.pid" \
    --bind-address=127.0.0.1 --port=$DBPORT --log-error="$run/mariadb.log" >>"$run/mariadb.log" 2>&1 &
  for _ in $(seq 60); do mariadb-admin --no-defaults --socket="$run/mysql.sock" ping >/dev/null 2>&1 && break; sleep 0.5; done
fi
sql() { mariadb --no-defaults --socket="$run/mysql.sock" -u root "$@"; }
if [ "${1:-}" = "--fresh" ]; then sql -e "DROP DATABASE IF EXISTS billsettlement"; fi
if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'billsettlement'")" ]; then
  sql -e "CREATE DATABASE billsettlement; CREATE USER IF NOT EXISTS 'billsettlement'@'127.0.0.1' IDENTIFIED BY 'billsettlement';
          GRANT ALL ON billsettlement.* TO 'billsettlement'@'127.0.0.1';"
  sql billsettlement < "$top/db/schema.sql"
fi

(cd "$top/src" && dotnet build -nologo -v q >"$run/build.log" 2>&1) || { cat "$run/build.log"; exit 1; }

if [ ! -f "$run/fastcgi.pid" ] || ! kill -0 "$(cat "$run/fastcgi.pid")" 2>/dev/null; then
  (cd "$top/src" && exec fastcgi-mono-server4 /applications=/:"$top/src" /socket=tcp:127.0.0.1:$FCGIPORT >"$run/fastcgi.log" 2>&1) &
  echo $! >"$run/fastcgi.pid"
fi
if [ ! -f "$run/nginx.pid" ] || ! kill -0 "$(cat "$run/nginx.pid")" 2>/dev/null; then
  mkdir -p "$run/nginx-body" "$run/nginx-fastcgi"
  sed -e "s#@RUN@#$run#g" -e "s#@SRC@#$top/src#g" -e "s#@WEBPORT@#$WEBPORT#g" -e "s#@FCGIPORT@#$FCGIPORT#g" \
    "$top/scripts/nginx.conf.in" >"$run/nginx.conf"
  nginx -c "$run/nginx.conf"
fi
url=http://127.0.0.1:$WEBPORT/Insurance/BillSettlement.aspx
for _ in $(seq 120); do case $(curl -s -o /dev/null -w "%{http_code}" "$url") in 000|502) sleep 0.5;; *) break;; esac; done
echo "$url"
