#!/usr/bin/env bash
# Builds if needed, then serves in the foreground the salary service stand-in on
# http://localhost:53383/Salary_Info.asmx and the portal on http://localhost:8080/ (nginx in front
# of one fastcgi-mono-server4 per app). Ctrl-C stops all it started.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
[ -f src/bin/QuadetraPortal.dll ] && [ -f stubs/Salary_Info/bin/Salary_Info.dll ] && [ -d src/node_modules/jquery ] || bash build.sh
run=$(mktemp -d /tmp/quadetra.XXXX)
export PATH="$root/stubs:$PATH" MONO_IOMAP=all
cat > "$run/nginx.conf" <<CONF
user root;
worker_processes 1;
pid $run/nginx.pid;
error_log $run/error.log;
events { worker_connections 256; }
http {
  access_log off;
  client_body_temp_path $run;
  fastcgi_temp_path $run;
  client_max_body_size 20m;
  server {
    listen 8080;
    location / {
      fastcgi_pass unix:$run/portal.sock;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $root/src\$fastcgi_script_name;
      fastcgi_index Default.aspx;
    }
  }
  server {
    listen 53383;
    location / {
      fastcgi_pass unix:$run/service.sock;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $root/stubs/Salary_Info\$fastcgi_script_name;
    }
  }
}
CONF
pids=()
stop() { kill "${pids[@]}" 2>/dev/null || true; wait 2>/dev/null || true; rm -rf "$run"; }
trap stop EXIT
trap 'exit 0' INT TERM
fastcgi-mono-server4 /applications=/:"$root/stubs/Salary_Info/" /socket=unix:"$run/service.sock" >"$run/service.log" 2>&1 &
pids+=($!)
fastcgi-mono-server4 /applications=/:"$root/src/" /socket=unix:"$run/portal.sock" >"$run/portal.log" 2>&1 &
pids+=($!)
nginx -c "$run/nginx.conf" -g 'daemon off;' &
pids+=($!)
echo "Portal: http://localhost:8080/  Service: http://localhost:53383/Salary_Info.asmx  (Ctrl-C stops)"
wait -n
