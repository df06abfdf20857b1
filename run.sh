#!/usr/bin/env bash
# bash run.sh test   builds the site, starts its servers on 127.0.0.1 with an empty database, runs the tests
# bash run.sh start  builds the site, starts its servers on 127.0.0.1 (data kept in .run/) until Ctrl-C
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
site=$root/src
web_port=8080 fastcgi_port=9123 db_port=54329   # db_port is also in src/Web.config
pgbin=$(pg_config --bindir 2>/dev/null || ls -d /usr/lib/postgresql/*/bin | tail -n 1)

as_db_owner() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

start_servers() {  # $1: folder for the database, logs and server files
  local state=$1
  mkdir -p "$state/tmp"
  [ "$(id -u)" = 0 ] && chown postgres "$state"
  if [ ! -d "$state/db" ]; then
    as_db_owner "$pgbin/initdb" -D "$state/db" -U postgres -A trust >"$state/initdb.log"
    fresh=1
  fi
  as_db_owner "$pgbin/pg_ctl" -D "$state/db" -l "$state/postgres.log" -w \
    -o "-h 127.0.0.1 -p $db_port -k $state" start >/dev/null
  if [ "${fresh:-}" ]; then
    "$pgbin/createdb" -h 127.0.0.1 -p $db_port -U postgres emr
    "$pgbin/psql" -q -h 127.0.0.1 -p $db_port -U postgres -d emr -v ON_ERROR_STOP=1 -f "$site/App_Data/schema.sql"
  fi
  fastcgi-mono-server4 /applications=/:"$site" /socket=tcp:127.0.0.1:$fastcgi_port >"$state/fastcgi.log" 2>&1 &
  echo $! >"$state/fastcgi.pid"
  cat >"$state/nginx.conf" <<CONF
pid $state/nginx.pid;
error_log $state/nginx-error.log;
events {}
http {
  access_log $state/nginx-access.log;
  client_body_temp_path $state/tmp; fastcgi_temp_path $state/tmp; proxy_temp_path $state/tmp;
  uwsgi_temp_path $state/tmp; scgi_temp_path $state/tmp;
  server {
    listen 127.0.0.1:$web_port;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_split_path_info ^(.+?\.aspx)(/.*)\$;
      fastcgi_param PATH_INFO \$fastcgi_path_info;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$fastcgi_port;
    }
  }
}
CONF
  nginx -c "$state/nginx.conf" -p "$state"
  for _ in $(seq 60); do
    curl -s -o /dev/null "http://127.0.0.1:$web_port/SignIn.aspx" && return 0
    sleep 1
  done
  echo "the site did not answer; see $state/fastcgi.log" >&2
  return 1
}

stop_servers() {
  local state=$1
  [ -f "$state/nginx.pid" ] && kill "$(cat "$state/nginx.pid")" 2>/dev/null || true
  [ -f "$state/fastcgi.pid" ] && kill "$(cat "$state/fastcgi.pid")" 2>/dev/null || true
  as_db_owner "$pgbin/pg_ctl" -D "$state/db" -m fast stop >/dev/null 2>&1 || true
}

dotnet build "$site/App.vbproj" -nologo -v q
case "${1:-}" in
  test)
    state=$(mktemp -d)
    trap 'stop_servers "$state"' EXIT; trap exit INT TERM
    start_servers "$state"
    SITE_URL="http://127.0.0.1:$web_port" DB_PORT=$db_port dotnet test "$root/tests" -nologo
    ;;
  start)
    state=$root/.run
    trap 'stop_servers "$state"' EXIT; trap exit INT TERM
    start_servers "$state"
    echo "Open http://127.0.0.1:$web_port/EMR/AntenatalNotes.aspx?VisitNo=1&pt_no=P001&DoCode=D01&VisitDate=$(date +%d/%m/%Y)"
    echo "(Ctrl-C stops the servers)"
    wait
    ;;
  *) echo "usage: bash run.sh test|start" >&2; exit 2 ;;
esac
