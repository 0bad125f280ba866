#!/usr/bin/env bash
# Serves the NorthwindOrders site (src/, built first) on http://127.0.0.1:PORT/ (default 8085) with
# Debian's fastcgi-mono-server4 behind nginx, until stopped. Its pages compile as Visual Basic
# through stubs/vbnc.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-8085}
run=$(mktemp -d)
pids=()
stop() { trap - EXIT INT TERM; kill "${pids[@]}" 2>/dev/null || true; wait || true; rm -rf "$run"; exit 0; }
trap stop EXIT INT TERM

cat > "$run/nginx.conf" <<CONF
daemon off;
user $(id -un);
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    proxy_temp_path $run/proxy;
    uwsgi_temp_path $run/uwsgi;
    scgi_temp_path $run/scgi;
    server {
        listen 127.0.0.1:$port;
        root $here/src;
        location / {
            index Default.aspx;
            fastcgi_index Default.aspx;
            fastcgi_pass unix:$run/fastcgi.sock;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF

PATH="$here/../stubs/vbnc:$PATH" fastcgi-mono-server4 /applications=/:"$here/src" \
    /socket=unix:"$run/fastcgi.sock" &
pids+=($!)
nginx -c "$run/nginx.conf" -e "$run/error.log" &
pids+=($!)
echo "NorthwindOrders: http://127.0.0.1:$port/"
wait -n
