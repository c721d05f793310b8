#!/usr/bin/env bash
# Builds the program and its tests and runs them against the SQL Server stand-in, under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh
# The program is used in Mexico: dates and numbers in the es-MX culture.
export MONO_IOMAP=all LANG=es_MX.UTF-8 DOTNET_CLI_UI_LANGUAGE=en CALVATIX_SQL_PORT=${PORT:-1433}
xvfb-run -a dotnet test tests/calvaTix.Tests --logger "console;verbosity=normal"
