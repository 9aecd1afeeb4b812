#!/bin/sh
# Builds the program, the HTML engine stand-in and the tests, then runs the tests under Mono.
# Needs a display: DISPLAY as set, else a virtual one from xvfb-run.
set -e
cd "$(dirname "$0")"
[ -n "$DISPLAY" ] || exec xvfb-run -a -s "-screen 0 1280x1024x24" "$0"
dotnet build stubs/mono-webkit
dotnet build tests
MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit MONO_PATH="$PWD/stubs/mono-webkit/bin/Debug/net48" \
    mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe tests/bin/Debug/net48/Tests.dll
