#!/usr/bin/env bash
# Installs what the site needs: Mono, fastcgi-mono-server4, nginx, SQLite (Debian), jQuery and jQuery UI (npm).
set -euo pipefail
cd "$(dirname "$0")/.."
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete mono-fastcgi-server4 libmono-sqlite4.0-cil \
    nginx-light sqlite3 curl > /dev/null
npm ci --no-audit --no-fund
