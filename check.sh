#!/usr/bin/env bash
# Installs what is missing, builds the program and its tests, and runs the tests under Mono and Xvfb.
set -e
cd "$(dirname "$0")"
. ./prepare.sh
dotnet build tests/Tests.vbproj -c Release -v q -nologo
export BROWSER="$PWD/stubs/browser.sh" BROWSER_LOG="$PWD/tests/bin/Release/net48/browser.log"
cd tests/bin/Release/net48
set -o pipefail
status=0
xvfb-run -a -s "-screen 0 1280x1024x24" mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe Tests.dll -parallel none | tee xunit.log || status=$?
# The closing line: how many passed and failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' xunit.log | { read t e f s; echo "$((t - e - f - s)) passed, $((e + f)) failed"; }
exit $status
