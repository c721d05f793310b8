#!/usr/bin/env bash
# Builds the program and its tests and runs them against the SQL Server stand-in, under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh
export MONO_IOMAP=all CALVATIX_SQL_PORT=${PORT:-1433}
xvfb-run -a dotnet test tests/calvaTix.Tests --logger "console;verbosity=normal"
