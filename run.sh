#!/usr/bin/env bash
# Installs what is missing, builds the MRD home page and serves it on Mono's ASP.NET (fastcgi-mono-server4)
# behind nginx on 127.0.0.1:8080, with its database on PostgreSQL.
#   ./run.sh start   serves the site and prints the sign-in stand-in's address
#   ./run.sh test    serves the site, runs the tests against it, then stops it
set -euo pipefail
[ "$(id -u)" = 0 ] || exec sudo "$0" "$@"
root=$(cd "$(dirname "$0")" && pwd)
web=$root/src
tools=$root/.tools
url=http://127.0.0.1:8080

pkgs="mono-fastcgi-server4 libmono-system-web-extensions4.0-cil libmono-system-net-http4.0-cil nginx-light postgresql"
dpkg -s $pkgs >/dev/null 2>&1 || { apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $pkgs; }

dotnet build "$web/App.vbproj" -nologo -v q
(cd "$web" && npm ci --no-audit --no-fund)

# Mono compiles the pages with a program named vbnc: Roslyn's vbc.exe, which the build downloaded
nuget=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //; s:/$::')
mkdir -p "$tools"
printf '#!/bin/sh\nexec mono %s "$@"\n' "$nuget/microsoft.net.compilers.toolset/4.14.0/tasks/net472/vbc.exe" > "$tools/vbnc"
chmod +x "$tools/vbnc"

stop() {
    pkill -f fastcgi-mono-server4 || true
    pkill -f 'nginx -c .*/\.tools/nginx\.conf' && sleep 1 || true
}
stop

pg=$(ls /etc/postgresql | sort -V | tail -1)
pg_ctlcluster "$pg" main status >/dev/null || pg_ctlcluster "$pg" main start
PGOPTIONS=--client-min-messages=warning runuser -u postgres -- psql -q -c "DROP DATABASE IF EXISTS mrd" -c "DROP ROLE IF EXISTS mrd" \
    -c "CREATE ROLE mrd LOGIN PASSWORD 'mrd'" -c "CREATE DATABASE mrd OWNER mrd"
PGPASSWORD=mrd psql -q -h 127.0.0.1 -U mrd -d mrd -v ON_ERROR_STOP=1 -f "$web/App_Data/mrd.sql"

cat > "$tools/nginx.conf" <<CONF
pid $tools/nginx.pid;
error_log $tools/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:8080;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME $web\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
PATH="$tools:$PATH" setsid fastcgi-mono-server4 /applications=/:"$web" /socket=tcp:127.0.0.1:9000 \
    > "$tools/site.log" 2>&1 < /dev/null &
nginx -c "$tools/nginx.conf"
for i in $(seq 120); do curl -sf -o /dev/null "$url/ErrorForm.aspx" && break; sleep 1; done

if [ "${1:-}" = test ]; then
    trap stop EXIT
    dotnet build "$root/tests/Tests.vbproj" -nologo -v q
    mono "$nuget/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" "$root/tests/bin/Tests.dll"
else
    echo "Sign in at $url/stubs/SignIn.aspx"
fi
