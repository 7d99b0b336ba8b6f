#!/usr/bin/env bash
# The test command: builds, starts the database stand-in (test database jk_erp_testy) and an X
# display, and runs the tests under mono with a settings folder of their own.
set -e
TU=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$TU/tests/JK_Tankomaty.Tests/JK_Tankomaty.Tests.vbproj" -nologo -v q
bash "$TU/stubs/erp/baza.sh" jk_erp_testy
export DISPLAY=:${JK_DISPLAY:-97}
Xvfb "$DISPLAY" -screen 0 1600x1000x24 >/dev/null 2>&1 & XVFB=$!
trap 'kill $XVFB' EXIT
sleep 1
RUNNER=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
export HOME=$(mktemp -d) LANG=pl_PL.UTF-8 MONO_IOMAP=all
WYNIK="$TU/tests/JK_Tankomaty.Tests/bin/Debug/net48"
timeout 1200 mono "$RUNNER" "$WYNIK/JK_Tankomaty.Tests.dll" -noappdomain "$@"
