#!/bin/bash
# Builds the solution, then "test" runs the tests and "start" starts the program, both under Mono
# with MONO_IOMAP=all (the code's paths use backslashes).
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q YouTubeBrowser.slnx
export MONO_IOMAP=all
if [ "$1" = test ]; then
    xunit="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$xunit" 001_AxProjet1/tests/bin/Debug/net48/AxProjet1.Tests.dll \
        002_YouTubeBrowser/tests/bin/Debug/net48/YouTubeBrowser.Tests.dll -noshadow
else
    mono 002_YouTubeBrowser/src/bin/Debug/net48/YouTubeBrowser.exe
fi
