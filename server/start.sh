#!/usr/bin/env bash
# Builds the site, makes the database when it is missing, and starts fastcgi-mono-server4
# behind nginx on 127.0.0.1:$PORT (default 8080). server/stop.sh stops both.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
RUN=$ROOT/.run
cd "$ROOT"
dotnet build -nologo -v q src/App.vbproj
dotnet build -nologo -v q stubs/Stubs.vbproj
[ -d node_modules ] || npm ci --no-audit --no-fund
mkdir -p App_Data "$RUN"
if [ ! -f App_Data/feedback.db ]; then
    cat src/schema.sql stubs/SampleData.sql | sqlite3 App_Data/feedback.db
fi
"$ROOT/server/stop.sh"
sed -e "s|@ROOT@|$ROOT|g; s|@RUN@|$RUN|g; s|@PORT@|$PORT|g; s|@FCGI_PORT@|$FCGI_PORT|g" server/nginx.conf > "$RUN/nginx.conf"
nohup fastcgi-mono-server4 /applications=/:"$ROOT" /socket=tcp:127.0.0.1:"$FCGI_PORT" \
    > "$RUN/fastcgi.log" 2>&1 &
echo $! > "$RUN/fastcgi.pid"
nginx -p "$RUN" -c "$RUN/nginx.conf"
for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$PORT/stubs/SignIn.ashx" && break
    sleep 1
done
echo "Open http://127.0.0.1:$PORT/stubs/SignIn.ashx to sign in; the page is http://127.0.0.1:$PORT/PF/PFFormMaster.aspx"
