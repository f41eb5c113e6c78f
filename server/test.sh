#!/usr/bin/env bash
# Builds, makes a fresh database, starts the site, runs the tests against it, and stops it.
set -euo pipefail
cd "$(dirname "$0")/.."
rm -f App_Data/feedback.db
trap server/stop.sh EXIT
server/start.sh
SITE_URL=http://127.0.0.1:${PORT:-8080} dotnet test tests/Tests.vbproj
