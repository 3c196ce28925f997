#!/usr/bin/env bash
# Serves src/ on http://127.0.0.1:PORT/ (default 8080): nginx in front of mono-fastcgi-server4
# on PORT+1, both on 127.0.0.1 only. Build first (see README). Stopping this script stops both.
set -eu
port=${1:-8080}
site=$(cd "$(dirname "$0")/src" && pwd)
run=$(mktemp -d)
[ -f "$site/App_Data/database.mdb" ] || sqlite3 "$site/App_Data/database.mdb" < "$site/App_Data/database.sql"
cat > "$run/nginx.conf" <<EOF
pid $run/nginx.pid;
error_log $run/error.log;
daemon off;
events {}
http {
  access_log off;
  client_body_temp_path $run/body; fastcgi_temp_path $run/fastcgi;
  proxy_temp_path $run/proxy; uwsgi_temp_path $run/uwsgi; scgi_temp_path $run/scgi;
  server {
    listen 127.0.0.1:$port;
    root $site;
    index Default.aspx;
    location / {
      fastcgi_pass 127.0.0.1:$((port + 1));
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
    }
  }
}
EOF
trap 'kill $(jobs -p) 2>/dev/null; wait; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
fastcgi-mono-server4 /applications=/:"$site"/ /socket=tcp:127.0.0.1:$((port + 1)) &
nginx -p "$run" -c "$run/nginx.conf" &
echo "http://127.0.0.1:$port/"
wait
