#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono on a virtual X
# display. The screen is large enough for the main window (800 x 650).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SLX300.Tests.vbproj -nologo -v q
# The runner sits beside the tests, so that the program's files (settings, logs) go there too.
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* tests/bin/Debug/net48/
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe SLX300.Tests.dll -noappdomain | tee /tmp/slx300-tests.log
# The summary again as the plain closing line: N passed, N failed.
awk -F'[:,]' '/Total:/ {print "tests: " $2-$6-$4-$8 " passed, " $6+$4 " failed"}' /tmp/slx300-tests.log | tr -s ' '
