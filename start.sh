#!/usr/bin/env bash
# Builds and starts the site (nginx on 127.0.0.1:$PORT in front of mono-fastcgi-server4) on $SITE, making its SQLite database
# from site/App_Data/schema.sql when it is missing. ./stop.sh (with the same RUN) stops it.
set -eu
cd "$(dirname "$0")"
PORT=${PORT:-8080}
SITE=$(realpath "${SITE:-site}")
RUN=$(realpath -m "${RUN:-run}")
dotnet build src/App.vbproj -nologo -v q
[ -f "$SITE/App_Data/Theatre.db" ] || sqlite3 "$SITE/App_Data/Theatre.db" < site/App_Data/schema.sql
mkdir -p "$RUN"
rm -f "$RUN/fastcgi.sock"
fastcgi-mono-server4 /applications=/:"$SITE" /socket=unix /filename="$RUN/fastcgi.sock" > "$RUN/fastcgi.log" 2>&1 &
echo $! > "$RUN/fastcgi.pid"
for _ in $(seq 50); do [ -S "$RUN/fastcgi.sock" ] && break; sleep 0.2; done
chmod 666 "$RUN/fastcgi.sock"
sed -e "s|@PORT@|$PORT|g" -e "s|@RUN@|$RUN|g" -e "s|@SITE@|$SITE|g" nginx.conf > "$RUN/nginx.conf"
nginx -c "$RUN/nginx.conf" -p "$RUN"
echo "Open http://127.0.0.1:$PORT/Theatre/SurgeryFollowUp.aspx?Pt_No=PT1001&DoCode=D01"
