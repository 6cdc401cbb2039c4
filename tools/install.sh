#!/usr/bin/env bash
# Installs what a clean machine lacks: Mono's ASP.NET host, nginx, llvm-rc, PostgreSQL, the npm packages.
set -euo pipefail
cd "$(dirname "$0")/.."
need=()
for pkg in mono-devel mono-fastcgi-server4 nginx-light llvm postgresql; do
  dpkg -s "$pkg" >/dev/null 2>&1 || need+=("$pkg")
done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${need[@]}"
fi
[ -d node_modules/jquery-datetimepicker ] || npm ci --no-audit --no-fund
