# Sourced by start.sh and test.sh with PORT, SCREEN (an X display number) and NAME set: builds
# the server replacement, gives the program the phone's Application Data\Volatile folder, a
# 240x320 Xvfb screen when no DISPLAY is set, with matchbox-window-manager standing in for the
# phone's shell (every window fills the screen), the phone's Tahoma font (stubs/fonts.conf), and
# the server behind http_proxy, writing its log to run/NAME.log and its mail to
# run/NAME-outbox.txt; all of them end when the script does.
mkdir -p run "${XDG_CONFIG_HOME:-$HOME/.config}/Volatile"
dotnet build stubs/Server/Server.vbproj -nologo -v q >>run/build.log || { cat run/build.log; exit 1; }
if [ -z "$DISPLAY" ]; then
  Xvfb :$SCREEN -screen 0 240x320x24 -nolisten tcp >/dev/null 2>&1 &
  SCREEN_PIDS=$!
  export DISPLAY=:$SCREEN
  for i in $(seq 100); do [ -e /tmp/.X11-unix/X$SCREEN ] && break; sleep 0.1; done
  matchbox-window-manager -use_titlebar no >/dev/null 2>&1 &
  SCREEN_PIDS="$SCREEN_PIDS $!"
fi
mono stubs/Server/bin/Debug/net48/NorrariaServer.exe "$PORT" "$PWD/run/$NAME-outbox.txt" >run/$NAME.log 2>&1 &
SERVER=$!
trap 'kill $SERVER ${SCREEN_PIDS:-} 2>/dev/null || true' EXIT
for i in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.1; done
export FONTCONFIG_FILE=$PWD/stubs/fonts.conf MONO_IOMAP=all http_proxy=http://127.0.0.1:$PORT
