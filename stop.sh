#!/usr/bin/env bash
# Stops the site that start.sh started with the same RUN.
cd "$(dirname "$0")"
RUN=${RUN:-run}
for server in nginx fastcgi; do
    [ -f "$RUN/$server.pid" ] && kill "$(cat "$RUN/$server.pid")" && rm -f "$RUN/$server.pid"
done
exit 0
