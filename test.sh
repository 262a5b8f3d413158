#!/bin/bash
# Builds everything and runs the tests: the server replacement from stubs/Server is started for
# them (http_proxy points the program at it) and, when no DISPLAY is set, a 240x320 Xvfb screen.
set -e
cd "$(dirname "$0")"
PORT=${NORRARIA_TEST_PORT:-8643} SCREEN=78 NAME=test-server
mkdir -p run
rm -f run/$NAME-outbox.txt
dotnet build tests/Tests.vbproj -nologo -v q >run/build.log || { cat run/build.log; exit 1; }
. stubs/Server/around.sh
export NORRARIA_SERVER_LOG=$PWD/run/$NAME.log NORRARIA_OUTBOX=$PWD/run/$NAME-outbox.txt
set +e
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/3.22.0/tools/nunit3-console.exe tests/bin/Debug/net48/Tests.dll \
  --inprocess --workers=0 --result=run/TestResult.xml --noheader 2>&1 | tee run/test.log
STATUS=${PIPESTATUS[0]}
grep -oE 'Passed: [0-9]+, Failed: [0-9]+' run/test.log | tail -1 | sed -E 's/Passed: ([0-9]+), Failed: ([0-9]+)/\1 passed, \2 failed/'
exit $STATUS
