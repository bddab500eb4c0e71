#!/bin/bash
# Builds the web application (Web.csproj) and serves this folder on 127.0.0.1: the SQL Server stand-in
# (../../../stubs/SqlServer) with the database script, fastcgi-mono-server4 and nginx in front of it.
# Debian packages: mono-complete mono-fastcgi-server4 nginx-light; the stand-in is built by the dotnet SDK.
# Stop with: ./start-web.sh stop
# Settings: EMP_PORT (web, 8092), EMP_FCGI_PORT (9001), EMP_RUN (pid files, logs, data: /tmp/emp-web).
set -e
here=$(cd "$(dirname "$0")" && pwd)
run=${EMP_RUN:-/tmp/emp-web}
port=${EMP_PORT:-8092}
fcgi=${EMP_FCGI_PORT:-9001}

stop() {
  for p in nginx fastcgi sqlserver; do
    if [ -f "$run/$p.pid" ]; then kill "$(cat "$run/$p.pid")" 2>/dev/null || true; rm -f "$run/$p.pid"; fi
  done
}
if [ "$1" = stop ]; then stop; exit 0; fi
stop
mkdir -p "$run"

dotnet build "$here/Web.csproj" -c Release -nologo -v q
stubs="$here/../../../stubs/SqlServer"
dotnet build "$stubs" -c Release -nologo -v q

# the database c9b12: made from App_Data/Emp.sql when $run/data holds none yet (Web.config's DefaultConnection)
dotnet "$stubs/bin/Release/net10.0/SqlServer.dll" --port 14330 --data "$run/data" --script "$here/App_Data/Emp.sql" \
  --login emp:emp --quiet > "$run/sqlserver.log" 2>&1 &
echo $! > "$run/sqlserver.pid"
for i in $(seq 1 60); do grep -q ready "$run/sqlserver.log" && break; sleep 1; done

cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  access_log $run/nginx-access.log;
  client_body_temp_path $run/nginx-body;
  fastcgi_temp_path $run/nginx-fastcgi;
  proxy_temp_path $run/nginx-proxy;
  uwsgi_temp_path $run/nginx-uwsgi;
  scgi_temp_path $run/nginx-scgi;
  server {
    listen 127.0.0.1:$port;
    root $here;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$fcgi;
    }
  }
}
CONF

fastcgi-mono-server4 /applications=/:"$here/" /socket=tcp:127.0.0.1:$fcgi > "$run/fastcgi.log" 2>&1 &
echo $! > "$run/fastcgi.pid"
nginx -c "$run/nginx.conf"

for i in $(seq 1 60); do
  curl -sf -o /dev/null "http://127.0.0.1:$port/Home/QjTree" && break
  sleep 1
done
echo "http://127.0.0.1:$port/"
