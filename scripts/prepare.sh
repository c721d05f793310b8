#!/usr/bin/env bash
# Installs what the program and its tests need (Debian packages), builds the program and starts
# PostgreSQL and the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:${PORT:-1433}.
set -euo pipefail
cd "$(dirname "$0")/.."
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v pg_ctlcluster >/dev/null || need+=(postgresql postgresql-contrib)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
export PORT=${PORT:-1433} DBNAME=${DBNAME:-calvaTix} DB_DIR=${DB_DIR:-$PWD/db}
if ! (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
  log=$(mktemp)
  nohup bash stubs/SqlServer/run.sh >"$log" 2>&1 &
  for i in $(seq 1 300); do
    grep -q "listening on" "$log" && break
    if ! kill -0 $! 2>/dev/null; then cat "$log"; echo "the SQL Server stand-in did not start"; exit 1; fi
    sleep 1
  done
  grep -q "listening on" "$log" || { cat "$log"; echo "the SQL Server stand-in did not start"; exit 1; }
fi
echo "SQL Server stand-in on 127.0.0.1:$PORT"
