#!/usr/bin/env bash
# Starts the program: builds it, starts the PDF printer where there is none, and runs it under Mono
# (under Xvfb where there is no display). The desktop browser is the recording stand-in in stubs/.
set -e
cd "$(dirname "$0")"
. ./prepare.sh
dotnet build src/App.vbproj -c Release -v q -nologo >/dev/null
export BROWSER="${BROWSER:-$PWD/stubs/browser.sh}"
cd src/bin/Release/net48
if [ -n "$DISPLAY" ]; then exec mono App.exe; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono App.exe; fi
