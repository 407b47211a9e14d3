#!/usr/bin/env bash
# Installs what is missing, builds the program and its tests, and runs the tests under Xvfb.
set -eo pipefail
cd "$(dirname "$0")"
bash setup.sh
bash stubs/printer.sh
dotnet build tests/hazplan.Tests.vbproj -nologo -v q
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/stubs/fonts.conf"
xvfb-run -a -s "-screen 0 1024x768x24" mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/hazplan.Tests.dll "$@" | tee /tmp/hazplan-tests.log
# The runner's summary, as the plain closing line.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/hazplan-tests.log |
  awk '{print ($1 - $2 - $3 - $4) " passed, " ($2 + $3) " failed, " $4 " skipped"}'
