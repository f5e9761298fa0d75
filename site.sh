#!/usr/bin/env bash
# Builds the site (src/) and serves it with Mono's ASP.NET, fastcgi-mono-server4 behind nginx, on 127.0.0.1.
#   ./site.sh        starts the site on port $PORT (8080) until Ctrl-C, then stops both servers
#   ./site.sh test   builds, starts a copy of the site on port $TEST_PORT (8090), runs the tests, stops the site
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj -nologo -v q
work=$(mktemp -d)
root=$PWD/src
port=${PORT:-8080}
if [ "${1:-}" = test ]; then
  port=${TEST_PORT:-8090}
  cp -r src "$work/site"
  root=$work/site
fi
stop() {
  [ -f "$work/nginx.pid" ] && kill "$(cat "$work/nginx.pid")" 2>/dev/null || true
  [ -n "${mono_pid:-}" ] && kill "$mono_pid" 2>/dev/null || true
  wait 2>/dev/null || true
  rm -rf "$work"
}
trap stop EXIT
trap 'exit 130' INT TERM
cat > "$work/nginx.conf" <<CONF
daemon off;
pid $work/nginx.pid;
error_log $work/nginx.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:$port;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$((port + 1));
    }
  }
}
CONF
MONO_IOMAP=all fastcgi-mono-server4 /applications=/:"$root" /socket=tcp:127.0.0.1:$((port + 1)) > "$work/mono.log" 2>&1 &
mono_pid=$!
nginx -e "$work/nginx.log" -c "$work/nginx.conf" &
url=http://127.0.0.1:$port/passwords/discovery/addaccountjob.aspx
for _ in $(seq 60); do curl -s -o /dev/null "$url" && break; sleep 1; done
if [ "${1:-}" = test ]; then
  SITE_URL=$url SITE_DATA=$root/App_Data/discovery.xml dotnet test tests/Tests.vbproj -nologo
else
  echo "The page: $url (Ctrl-C stops the site)"
  wait
fi
