#!/bin/bash
# Builds the solution, (re)creates the database, starts the SQL Server stand-in and runs the test
# project under Mono and Xvfb. SOLRIFEN_DB names another database (solrifen by default).
set -e
cd "$(dirname "$0")/.."
dotnet build SOLRIFEN.sln -nologo -v q
bash setup.sh
bash stubs/SqlServer/start.sh
export MONO_IOMAP=all
xvfb-run -a mono ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe \
  tests/bin/Debug/SOLRIFEN.Tests.dll --noresult --inprocess --workers=1 --timeout=300000 "$@"
