#!/usr/bin/env bash
# Installs what the page needs: Debian's packages (Mono, its FastCGI server, nginx, PostgreSQL) and the npm packages that the site serves.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
if ! command -v mono >/dev/null || ! command -v fastcgi-mono-server4 >/dev/null || ! command -v nginx >/dev/null || ! ls /usr/lib/postgresql/*/bin/initdb >/dev/null 2>&1; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends mono-devel mono-fastcgi-server4 nginx-light postgresql
fi
cd "$ROOT" && npm install --no-audit --no-fund
