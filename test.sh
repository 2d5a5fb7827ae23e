#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono on a virtual X
# display. The screen is large enough for the main window (800 x 650).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SLX300.Tests.vbproj -nologo -v q
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe)
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/SLX300.Tests.dll | tee /tmp/slx300-tests.log
# The summary again as the plain closing line: N passed, N failed.
awk -F'[:,]' '/Total:/ {print "tests: " $2-$6-$4-$8 " passed, " $6+$4 " failed"}' /tmp/slx300-tests.log | tr -s ' '
