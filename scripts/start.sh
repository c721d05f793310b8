#!/usr/bin/env bash
# Starts the program with the stand-ins (use xvfb-run -a to start it without a display).
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh
dotnet build src/calvaTix.vbproj -v q -nologo
# The program is used in Mexico: dates and numbers in the es-MX culture.
export MONO_IOMAP=all LANG=es_MX.UTF-8
cd src/bin/Debug/net48
exec mono calvaTix.exe
