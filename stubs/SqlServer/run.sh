#!/usr/bin/env bash
# Stand-in for Microsoft SQL Server used by calvaTix on machines where SQL Server cannot run.
# run.sh: starts PostgreSQL if needed, makes sure the stand-in's role exists, builds the stand-in once,
# then runs it in the foreground. Settings from the environment:
#   PORT (1433)  DBNAME (calvaTix)  DB_DIR (the repository's db/ folder)
# It prints "listening on 127.0.0.1:PORT" when ready. Several instances (other PORT/DBNAME) may run at once.
set -euo pipefail
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
export PORT="${PORT:-1433}"
export DBNAME="${DBNAME:-calvaTix}"
if [ -z "${DB_DIR:-}" ]; then
  if [ -d "$HERE/../../db" ]; then DB_DIR="$(cd "$HERE/../../db" && pwd)"; else DB_DIR="$PWD/db"; fi
fi
export DB_DIR
export PGUSER="${PGUSER:-calvatix}" PGPASSWORD="${PGPASSWORD:-calvatix}"
pgsu() { (cd / && env -u PGUSER -u PGPASSWORD -u PGHOST -u PGPORT -u PGDATABASE su postgres -c "$1"); }

# PostgreSQL (Debian's package); install it when missing
if ! command -v pg_lsclusters >/dev/null 2>&1; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq postgresql postgresql-contrib >/dev/null
fi
if ! pg_lsclusters -h 2>/dev/null | grep -q online; then
  ver="$(pg_lsclusters -h | awk 'NR==1{print $1}')"; cl="$(pg_lsclusters -h | awk 'NR==1{print $2}')"
  if [ -n "$ver" ]; then pg_ctlcluster "$ver" "$cl" start || service postgresql start; else service postgresql start; fi
fi
for i in $(seq 1 30); do
  pgsu "psql -qAtc 'select 1'" >/dev/null 2>&1 && break; sleep 1
done
pgsu "psql -qAtc \"DO \\\$\\\$BEGIN IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = '$PGUSER') THEN CREATE ROLE $PGUSER LOGIN SUPERUSER PASSWORD '$PGPASSWORD'; END IF; END\\\$\\\$\"" >/dev/null 2>&1 || true

# the stand-in: a published copy beside this script, or built once from the project beside it
if [ -f "$HERE/SqlServerStandIn.dll" ]; then
  DLL="$HERE/SqlServerStandIn.dll"
else
  # one build per version of the sources, never overwritten while an instance may run it
  STAMP="$(cat "$HERE"/*.vb "$HERE"/*.vbproj "$HERE"/compat.sql | sha1sum | cut -c1-12)"
  OUT="$HERE/bin/run-$STAMP"
  DLL="$OUT/SqlServerStandIn.dll"
  if [ ! -f "$DLL" ]; then
    mkdir -p "$HERE/bin"
    exec 9>"$HERE/bin/.build.lock"
    flock 9
    if [ ! -f "$DLL" ]; then
      dotnet build "$HERE/SqlServerStandIn.vbproj" -c Release -o "$OUT.tmp" -nologo -v q > "$HERE/bin/build.log" 2>&1 || { cat "$HERE/bin/build.log" >&2; exit 1; }
      mv "$OUT.tmp" "$OUT"
    fi
    flock -u 9
  fi
fi
export COMPAT_SQL="${COMPAT_SQL:-$(dirname "$DLL")/compat.sql}"
[ -f "$COMPAT_SQL" ] || COMPAT_SQL="$HERE/compat.sql"
exec dotnet "$DLL"
