#!/usr/bin/env bash
# Starts the stand-ins that the program and its tests use: MariaDB (Debian's package) with the
# database of stubs/schema.sql, and the stand-in benchmarking server (stubs/server) in the
# background, its output in stubs/server.log. Installs Mono, Xvfb and MariaDB where missing.
set -e
cd "$(dirname "$0")"
missing=""
command -v mono >/dev/null || missing="$missing mono-complete"
command -v xvfb-run >/dev/null || missing="$missing xvfb xauth"
command -v mariadbd >/dev/null || missing="$missing mariadb-server"
if [ -n "$missing" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
mariadb -e "SELECT 1" >/dev/null 2>&1 || service mariadb start
mariadb < schema.sql
dotnet build server -v q
pkill -f BenchmarkServer.exe || true
nohup mono server/bin/Debug/net48/BenchmarkServer.exe > server.log 2>&1 &
for i in $(seq 30); do
  grep -q listening server.log 2>/dev/null && exit 0
  sleep 1
done
cat server.log
exit 1
