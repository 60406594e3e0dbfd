#!/bin/bash
# Builds the server's site folder (site/) and serves it on 127.0.0.1:PORT with nginx and
# fastcgi-mono-server4 (the stand-in for IIS). Usage: ./start-server.sh [PORT] | ./start-server.sh stop
# The server runs as the calling account: root is an XIA admin, a plain user is not.
# XIA_SITE=DIR serves another site folder (the tests use their own); XIA_USER=NAME (as root)
# runs the server as that account, e.g. XIA_USER=nobody for a server whose callers are not admins.
# The site folder must then be one that account can enter.
set -e
cd "$(dirname "$0")"
ROOT=$PWD; SITE=${XIA_SITE:-$ROOT/site}; RUN=$SITE.run
stop() {
  [ -f "$RUN/nginx.pid" ] && kill "$(cat "$RUN/nginx.pid")" 2>/dev/null || true
  pkill -f "socket=unix:$RUN/fastcgi.sock" 2>/dev/null || true
  rm -f "$RUN/nginx.pid"
}
if [ "${1:-}" = stop ]; then stop; exit 0; fi
PORT=${1:-8080}
stop
dotnet build 004_ASP/src/App.vbproj -nologo -v q >/dev/null
dotnet build stubs/WindowsSignIn/WindowsSignIn.vbproj -nologo -v q >/dev/null
mkdir -p "$SITE/bin" "$SITE/app_data/licences" "$SITE/app_data/images" "$RUN"
cp -r 004_ASP/src/{Default.aspx,linksservice.asmx,web.config,css,images} "$SITE/"
cp 004_ASP/src/bin/Debug/*.dll stubs/WindowsSignIn/bin/Debug/WindowsSignIn.dll "$SITE/bin/"
XUSER=${XIA_USER:-$(id -un)}
chown -R "$XUSER" "$SITE" "$RUN"
cat > "$RUN/nginx.conf" <<CONF
user $XUSER $(id -gn "$XUSER");
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $RUN/body; fastcgi_temp_path $RUN/fastcgi; proxy_temp_path $RUN/proxy;
  uwsgi_temp_path $RUN/uwsgi; scgi_temp_path $RUN/scgi;
  client_max_body_size 20m;
  server {
    listen 127.0.0.1:$PORT;
    root $SITE;
    index Default.aspx;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_index Default.aspx;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass unix:$RUN/fastcgi.sock;
    }
  }
}
CONF
rm -f "$RUN/fastcgi.sock"
AS=""; [ "$XUSER" != "$(id -un)" ] && AS="runuser -u $XUSER --"
$AS env MONO_IOMAP=all HOME="$RUN" nohup fastcgi-mono-server4 /root="$SITE" /applications=/:"$SITE" /socket=unix:"$RUN/fastcgi.sock" \
  > "$RUN/fastcgi.log" 2>&1 &
for i in $(seq 50); do [ -S "$RUN/fastcgi.sock" ] && break; sleep 0.2; done
nginx -c "$RUN/nginx.conf" 2>/dev/null
echo "XIA Links server: http://127.0.0.1:$PORT/ (stop: ./start-server.sh stop)"

