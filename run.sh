#!/bin/bash
# Builds the solution and starts the video site stand-in on a loopback port, then "test" runs the
# tests and "start" starts the program, both under Mono with MONO_IOMAP=all (the code's paths use
# backslashes) and http_proxy pointing at the stand-in. The stand-in stops when they end.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q YouTubeBrowser.slnx
port=${VIDEO_SITE_PORT:-8089}
mono stubs/VideoSite/bin/Debug/net48/VideoSite.exe "$port" &
trap "kill $!" EXIT
until (echo > "/dev/tcp/127.0.0.1/$port") 2> /dev/null; do sleep 0.2; done
export MONO_IOMAP=all http_proxy="http://127.0.0.1:$port"
if [ "$1" = test ]; then
    xunit="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$xunit" AxProjet1/tests/bin/Debug/net48/AxProjet1.Tests.dll \
        YouTubeBrowser/tests/bin/Debug/net48/YouTubeBrowser.Tests.dll -noshadow
else
    mono YouTubeBrowser/src/bin/Debug/net48/YouTubeBrowser.exe
fi
