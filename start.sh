#!/usr/bin/env bash
# Installs what is missing, builds HazComWriter and starts it under Mono; starts Xvfb when no
# display is set.
set -e
cd "$(dirname "$0")"
bash setup.sh
bash stubs/printer.sh
dotnet build src/hazplan.vbproj -nologo -v q
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/stubs/fonts.conf"
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:99
  Xvfb "$DISPLAY" -screen 0 1024x768x24 >/dev/null 2>&1 &
  sleep 1
fi
exec mono src/bin/Debug/net48/hazplan.exe
