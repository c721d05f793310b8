#!/usr/bin/env bash
# Starts the program with the stand-ins (use xvfb-run -a to start it without a display).
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh
dotnet build src/calvaTix.vbproj -v q -nologo
# The PAC and SAT status stand-in (stubs/PacComercioDigital) on 127.0.0.1:15412, as App.config names it.
if ! (exec 3<>/dev/tcp/127.0.0.1/15412) 2>/dev/null; then
  dotnet build stubs/PacComercioDigital -v q -nologo
  nohup mono stubs/PacComercioDigital/bin/Debug/net48/PacComercioDigital.exe 15412 >/dev/null 2>&1 &
fi
# The program is used in Mexico: dates and numbers in the es-MX culture.
export MONO_IOMAP=all LANG=es_MX.UTF-8
cd src/bin/Debug/net48
exec mono calvaTix.exe
