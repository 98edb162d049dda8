#!/usr/bin/env bash
# Builds the site and its tests, starts the site on 127.0.0.1:8081 on a fresh copy of the sample database, runs the tests.
set -eu
cd "$(dirname "$0")"
dotnet build src/App.vbproj
dotnet build tests/Tests.vbproj
export SITE RUN
SITE=$(mktemp -d)
RUN=$SITE/run
chmod 755 "$SITE"
cp -r site/. "$SITE"
rm -f "$SITE/App_Data/Theatre.db"
trap './stop.sh; rm -rf "$SITE"' EXIT
PORT=8081 ./start.sh
SITE_URL=http://127.0.0.1:8081 mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -noappdomain
