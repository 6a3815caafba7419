#!/usr/bin/env bash
# Starts the server stand-in (stubs/DalvozaServer) on 127.0.0.1, port SERVER_PORT (8080), and the program. Without a
# DISPLAY the program runs on Xvfb display :99 with the device's 240x320 screen.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build JalneRo.slnx -nologo -v q -clp:ErrorsOnly
app=JalneRo/bin/Debug/net48
# The loader's folder beside the program folder, laid out from its stand-in.
mkdir -p "$app/../BrasaVio"
cp stubs/BrasaVio/BrasaVio.Configuration.xml "$app/../BrasaVio/"
port=${SERVER_PORT:-8080}
sed -i -E "s#127\.0\.0\.1:[0-9]+#127.0.0.1:$port#" "$app/Configuration.xml"
export MONO_IOMAP=all
mono stubs/DalvozaServer/bin/Debug/net48/DalvozaServer.exe "$port" &
server=$!
trap 'kill $server ${xvfb:-} 2>/dev/null || true' EXIT
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 240x320x24 -nolisten tcp &
    xvfb=$!
    export DISPLAY=:99
    sleep 1
    # A small window manager activates the forms as the device does.
    matchbox-window-manager -use_titlebar no &
    xvfb="$xvfb $!"
fi
cd "$app" && mono JalneRo.exe
