#!/bin/sh
# Builds the program, the HTML engine stand-in and the tests, then runs the tests under Mono.
# Needs a display: DISPLAY as set, else an Xvfb on :99 that this script starts.
set -e
cd "$(dirname "$0")"
dotnet build stubs/mono-webkit
dotnet build tests
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    trap "kill $!" EXIT
    export DISPLAY=:99
    sleep 1
fi
MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit MONO_PATH="$PWD/stubs/mono-webkit/bin/Debug/net48" \
    mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe tests/bin/Debug/net48/Tests.dll
