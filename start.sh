#!/usr/bin/env bash
# Builds the site and starts it: PostgreSQL with the schema, the page under mono-fastcgi-server4
# behind nginx on http://127.0.0.1:$PORT/. Run from the project's root, as root: bash start.sh
set -euo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8080}            # nginx
FASTCGI_PORT=${FASTCGI_PORT:-9000}
SITE="$PWD/.site"

# Build: the page's assembly, the sign-in stand-in, the browser libraries.
[ -d node_modules ] || npm ci --no-audit --no-fund
dotnet build src/App.vbproj -c Release -nologo -v:q
dotnet build stubs/SignIn.vbproj -c Release -nologo -v:q

# Lay out the precompiled site.
[ -f "$SITE/nginx.pid" ] && kill "$(cat "$SITE/nginx.pid")" 2>/dev/null || true
[ -f "$SITE/fastcgi.pid" ] && kill "$(cat "$SITE/fastcgi.pid")" 2>/dev/null || true
rm -rf "$SITE"
cp -r src/site "$SITE"
cp src/bin/Release/*.dll stubs/bin/Release/SignIn.dll "$SITE/bin/"
mkdir -p "$SITE/js" "$SITE/jqueryui/css/cupertino" "$SITE/ReportFolder" "$SITE/logs"
cp node_modules/jquery/dist/jquery.min.js node_modules/jquery-ui/dist/jquery-ui.min.js "$SITE/js/"
cp node_modules/jquery-ui/dist/themes/base/jquery-ui.min.css "$SITE/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
cp -r node_modules/jquery-ui/dist/themes/base/images "$SITE/jqueryui/css/cupertino/"

# The database.
PGVERSION=$(ls /etc/postgresql | sort -n | tail -1)
pg_ctlcluster "$PGVERSION" main start 2>/dev/null || pg_ctlcluster "$PGVERSION" main status >/dev/null
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_roles WHERE rolname = 'autoalloc'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE autoalloc LOGIN PASSWORD 'autoalloc'\""
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_database WHERE datname = 'autoalloc'\"" | grep -q 1 ||
    su postgres -c "createdb -O autoalloc autoalloc"
PGPASSWORD=autoalloc PGOPTIONS=--client-min-messages=warning psql -q -h 127.0.0.1 -U autoalloc -d autoalloc -v ON_ERROR_STOP=1 -f db/schema.sql

# The page under mono-fastcgi-server4, behind nginx.
cat > "$SITE/nginx.conf" <<CONF
daemon on;
pid $SITE/nginx.pid;
error_log $SITE/logs/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log $SITE/logs/nginx-access.log;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location ~ \.(aspx|ashx|axd|asmx)(/|\$) {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
        location = /favicon.ico { return 204; }
        location ~ ^/(bin|logs)/ { deny all; }
        location ~ \.(config|conf|pid)\$ { deny all; }
    }
}
CONF
MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$FASTCGI_PORT \
    > "$SITE/logs/fastcgi.log" 2>&1 &
echo $! > "$SITE/fastcgi.pid"
nginx -c "$SITE/nginx.conf"

for _ in $(seq 1 60); do
    curl -fs -o /dev/null "http://127.0.0.1:$PORT/SignIn.ashx" && { echo "serving http://127.0.0.1:$PORT/Insurance/AutoAllocation.aspx?Module=INS&Nsubmenuid=1201"; exit 0; }
    sleep 1
done
echo "the site did not answer; see $SITE/logs" >&2
exit 1
