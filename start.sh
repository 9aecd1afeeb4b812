#!/bin/sh
# Starts the built program with its stand-ins from stubs/: the HTML engine, explorer on PATH and
# the version server on 127.0.0.1:8580. Uses DISPLAY as set, else an Xvfb on :99 that it starts.
cd "$(dirname "$0")"
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    export DISPLAY=:99
fi
python3 -m http.server 8580 --bind 127.0.0.1 --directory stubs/version-server >/dev/null 2>&1 &
server=$!
sleep 1
MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit MONO_PATH="$PWD/stubs/mono-webkit/bin/Debug/net48" PATH="$PWD/stubs:$PATH" \
    mono src/bin/Debug/net48/4eClassCreator.exe
kill $server
