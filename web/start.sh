#!/bin/sh
# Starts the web application in this folder: builds the solution, fills bin/ with the built
# assemblies of all parts, then runs Debian's fastcgi-mono-server4 behind nginx on 127.0.0.1.
#   web/start.sh            build, then serve on http://127.0.0.1:8088/ (PORT=... for another port)
#   web/start.sh stop       stop both servers
set -e
WEB=$(cd "$(dirname "$0")" && pwd)
ROOT=$(dirname "$WEB")
RUN="$WEB/run"
PORT=${PORT:-8088}
FCGI_PORT=$((PORT + 1000))

stop() {
    [ -f "$RUN/nginx.pid" ] && kill "$(cat "$RUN/nginx.pid")" 2>/dev/null || true
    [ -f "$RUN/fastcgi.pid" ] && kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null || true
    rm -f "$RUN/nginx.pid" "$RUN/fastcgi.pid"
}
if [ "$1" = "stop" ]; then stop; exit 0; fi
stop

(cd "$ROOT" && dotnet build Backend.slnx)
mkdir -p "$WEB/bin" "$RUN/tmp"
for f in "$ROOT"/*/src/bin/Debug/*.dll; do cp -f "$f" "$WEB/bin/"; done

cat > "$RUN/nginx.conf" <<EOF
worker_processes 1;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events { worker_connections 64; }
http {
    access_log $RUN/nginx-access.log;
    client_body_temp_path $RUN/tmp/body;
    fastcgi_temp_path $RUN/tmp/fastcgi;
    proxy_temp_path $RUN/tmp/proxy;
    uwsgi_temp_path $RUN/tmp/uwsgi;
    scgi_temp_path $RUN/tmp/scgi;
    client_max_body_size 50m;
    server {
        listen 127.0.0.1:$PORT;
        server_name 127.0.0.1;
        root $WEB;
        location ~ ^/(bin|run)/ { deny all; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
EOF

cd "$WEB"
MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$WEB" /socket=tcp:127.0.0.1:$FCGI_PORT \
    /logfile="$RUN/fastcgi.log" /loglevels=Standard > "$RUN/fastcgi.out" 2>&1 &
echo $! > "$RUN/fastcgi.pid"
nginx -e "$RUN/nginx-error.log" -c "$RUN/nginx.conf"
echo "Serving $WEB on http://127.0.0.1:$PORT/ (stop: $0 stop)"
