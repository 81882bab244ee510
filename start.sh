#!/bin/bash
# Builds the site, creates its database from the schema when the file is absent, and serves it
# on 127.0.0.1:$PORT (8080 unless PORT is set) until stopped: fastcgi-mono-server4 runs the
# ASP.NET application in src/, and nginx passes the requests to it.
set -e
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8080}
RUN=$ROOT/.run/$PORT
mkdir -p "$RUN"

dotnet build src/App.vbproj --nologo -v q
[ -f src/App_Data/App.db ] || sqlite3 src/App_Data/App.db < src/App_Data/schema.sql

sed -e "s|@PORT@|$PORT|g" -e "s|@ROOT@|$ROOT|g" -e "s|@RUN@|$RUN|g" nginx.conf > "$RUN/nginx.conf"
rm -f "$RUN/fastcgi.sock"
fastcgi-mono-server4 --applications=/:"$ROOT/src" --socket=unix:"$RUN/fastcgi.sock" &
MONO=$!
nginx -p "$RUN/" -c "$RUN/nginx.conf" &
NGINX=$!
trap 'kill $MONO $NGINX 2>/dev/null' EXIT
trap 'exit 0' TERM INT
echo "Serving http://127.0.0.1:$PORT/"
wait -n
