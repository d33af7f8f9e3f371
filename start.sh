#!/bin/bash
# Installs what is missing, builds and starts the tester window on $DISPLAY, or under Xvfb where none is set.
set -e
cd "$(dirname "$0")"
bash install.sh
dotnet build src/test.vbproj -v q -nologo
lpstat -d 2>/dev/null | grep -q "destination:" || bash stubs/printer.sh
export FONTCONFIG_FILE="$PWD/stubs/fonts.conf"
if [ -n "$DISPLAY" ]; then
  exec mono src/bin/Debug/net48/test.exe
fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/test.exe
