#!/bin/bash
# Builds everything and runs the tests: the server replacement from stubs/Server is started for
# them (http_proxy points the program at it) and, when no DISPLAY is set, a 240x320 Xvfb screen.
set -e
cd "$(dirname "$0")"
PORT=${NORRARIA_TEST_PORT:-8643}
mkdir -p run "${XDG_CONFIG_HOME:-$HOME/.config}/Volatile"
dotnet build tests/Tests.vbproj -nologo -v q >run/build.log || { cat run/build.log; exit 1; }
dotnet build stubs/Server/Server.vbproj -nologo -v q >>run/build.log || { cat run/build.log; exit 1; }
if [ -z "$DISPLAY" ]; then
  Xvfb :78 -screen 0 240x320x24 -nolisten tcp >/dev/null 2>&1 &
  XVFB=$!
  export DISPLAY=:78
fi
rm -rf run/test-outbox.txt
mono stubs/Server/bin/Debug/net48/NorrariaServer.exe "$PORT" "$PWD/run/test-outbox.txt" >run/test-server.log 2>&1 &
SERVER=$!
trap 'kill $SERVER ${XVFB:-} 2>/dev/null || true' EXIT
for i in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.1; done
export MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORT
export NORRARIA_SERVER_LOG=$PWD/run/test-server.log NORRARIA_OUTBOX=$PWD/run/test-outbox.txt
set +e
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/3.22.0/tools/nunit3-console.exe tests/bin/Debug/net48/Tests.dll \
  --inprocess --workers=0 --result=run/TestResult.xml --noheader 2>&1 | tee run/test.log
STATUS=${PIPESTATUS[0]}
grep -oE 'Passed: [0-9]+, Failed: [0-9]+' run/test.log | tail -1 | sed -E 's/Passed: ([0-9]+), Failed: ([0-9]+)/\1 passed, \2 failed/'
exit $STATUS
