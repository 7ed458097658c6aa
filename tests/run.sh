#!/bin/bash
# Builds the solution, (re)creates the database, starts the SQL Server stand-in and runs the test
# project under Mono and Xvfb. SOLRIFEN_DB names another database (solrifen by default).
set -e
cd "$(dirname "$0")/.."
dotnet build SOLRIFEN.sln -nologo -v q
bash setup.sh
bash stubs/SqlServer/start.sh
export MONO_IOMAP=all
run() {
  xvfb-run -a timeout -k 30 300 mono ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe \
    tests/bin/Debug/SOLRIFEN.Tests.dll --noresult --inprocess --workers=1 --timeout=300000 "$@"
}
# libgdiplus 6.1 now and then aborts in a font's finalizer (GdipDeleteFont: double free), and
# Mono's crash report then hangs: a runner killed or timed out that way is run once more.
rc=0; run "$@" || rc=$?
if [ $rc -ge 124 ]; then
  echo "the test runner died (exit $rc); running the tests again on a new database"
  bash setup.sh
  run "$@"
else
  exit $rc
fi
