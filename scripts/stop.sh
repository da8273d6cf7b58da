#!/usr/bin/env bash
# Stops what scripts/start.sh started.
top=$(cd "$(dirname "$0")/.." && pwd)
run=$top/.run
[ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s stop 2>/dev/null
[ -f "$run/fastcgi.pid" ] && kill "$(cat "$run/fastcgi.pid")" 2>/dev/null && rm -f "$run/fastcgi.pid"
pkill -f "fastcgi-mono-server4.exe /applications=/:$top/src" 2>/dev/null
mariadb-admin --no-defaults --socket="$run/mysql.sock" -u root shutdown 2>/dev/null
exit 0
