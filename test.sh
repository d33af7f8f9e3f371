#!/bin/bash
# Installs what is missing, builds, and runs all tests under Xvfb with the stand-ins of stubs/.
set -e
cd "$(dirname "$0")"
bash install.sh
bash stubs/printer.sh
dotnet build tests/tests.vbproj -v q -nologo
packages=$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')
# A display of the tests' own, on a number that no other X server holds
n=$((100 + $$ % 400))
while [ -e /tmp/.X$n-lock ] || [ -e /tmp/.X11-unix/X$n ]; do n=$((n + 1)); done
Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb' EXIT
for i in $(seq 1 100); do [ -e /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
DISPLAY=:$n FONTCONFIG_FILE="$PWD/stubs/fonts.conf" \
  mono "$packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" tests/bin/Debug/net48/tests.dll --noresult "$@"
