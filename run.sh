#!/usr/bin/env bash
# Builds GetColor and runs it under Mono: `./run.sh start` starts the program, `./run.sh test`
# builds everything and runs every test. Without a display it runs itself again under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1024x768x24" "$0" "$@"
fi
# The forms ask for MS UI Gothic; fonts.conf gives them IPAGothic in its place.
export FONTCONFIG_FILE="$PWD/fonts.conf"
case "${1:-}" in
  start)
    dotnet build src/GetColor.vbproj
    mono src/bin/Debug/net48/GetColor.exe
    ;;
  test)
    dotnet build tests/GetColor.Tests.vbproj
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
      tests/bin/Debug/net48/GetColor.Tests.dll -noshadow
    ;;
  *)
    echo "usage: $0 start|test" >&2
    exit 2
    ;;
esac
