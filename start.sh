#!/bin/bash
# Starts theNorraria the way a user runs it: builds what is needed, starts the server
# replacement from stubs/Server and points the program at it through http_proxy, gives it the
# phone's Application Data\Volatile folder, the phone's Tahoma font and, when no DISPLAY is set, a
# 240x320 screen whose window manager gives every window the whole screen, as the phone's shell does.
set -e
cd "$(dirname "$0")"
PORT=${NORRARIA_PORT:-8642} SCREEN=77 NAME=server
mkdir -p run
dotnet build src/Norraria.vbproj -nologo -v q >run/build.log || { cat run/build.log; exit 1; }
. stubs/Server/around.sh
mono src/bin/Debug/net48/Norraria.exe
