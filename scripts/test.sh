#!/usr/bin/env bash
# Builds the program and its tests and runs them against the SQL Server stand-in, under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh
# The program is used in Mexico: dates and numbers in the es-MX culture.
export MONO_IOMAP=all LANG=es_MX.UTF-8 DOTNET_CLI_UI_LANGUAGE=en CALVATIX_SQL_PORT=${PORT:-1433}
dotnet build tests/calvaTix.Tests -v q -nologo
# Mono 6.8's libgdiplus now and then aborts the test host with a native crash (heap corruption in
# its text measuring), which is no test's failure, and the crashed host may hang: it is stopped,
# and the tests are run once more.
export MONO_DEBUG=no-gdb-backtrace
# Mono's file dialogs keep their last folder in $HOME/.mono and hang when that folder is gone (an
# earlier clone's): the tests run with a home of their own.
log=$(mktemp) home=$(mktemp -d)
for try in 1 2; do
  rc=0
  HOME=$home timeout -k 20 480 xvfb-run -a dotnet test tests/calvaTix.Tests --no-build --logger "console;verbosity=normal" >"$log" 2>&1 || rc=$?
  cat "$log"
  [ "$rc" -eq 0 ] && break
  grep -q "Native Crash Reporting\|Test host process crashed" "$log" || break
  echo "The test host crashed in native code; running the tests once more."
done
rm -rf "$log" "$home"
exit "$rc"
