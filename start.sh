#!/bin/bash
# Starts theNorraria the way a user runs it: builds what is needed, starts the server
# replacement from stubs/Server and points the program at it through http_proxy, gives it the
# phone's Application Data\Volatile folder and, when no DISPLAY is set, a 240x320 screen.
set -e
cd "$(dirname "$0")"
PORT=${NORRARIA_PORT:-8642}
mkdir -p run "${XDG_CONFIG_HOME:-$HOME/.config}/Volatile"
dotnet build src/Norraria.vbproj -nologo -v q >run/build.log || { cat run/build.log; exit 1; }
dotnet build stubs/Server/Server.vbproj -nologo -v q >>run/build.log || { cat run/build.log; exit 1; }
if [ -z "$DISPLAY" ]; then
  Xvfb :77 -screen 0 240x320x24 -nolisten tcp >/dev/null 2>&1 &
  XVFB=$!
  export DISPLAY=:77
fi
mono stubs/Server/bin/Debug/net48/NorrariaServer.exe "$PORT" "$PWD/run/outbox.txt" >run/server.log 2>&1 &
SERVER=$!
trap 'kill $SERVER ${XVFB:-} 2>/dev/null || true' EXIT
for i in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.1; done
export MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORT
mono src/bin/Debug/net48/Norraria.exe
