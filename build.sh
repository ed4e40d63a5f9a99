#!/usr/bin/env bash
# Builds HandBoxLaunch for net48 with the dotnet SDK and runs it under Mono.
#   bash build.sh          installs what is missing, builds the program
#   bash build.sh test     builds the program and its tests, runs the tests under Xvfb
#   bash build.sh start    builds and starts the launcher (under Xvfb on display :99 when
#                          there is no display)
set -euo pipefail
cd "$(dirname "$0")"

packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-i18n-cjk4.0-cil
  libmono-system-xml-linq4.0-cil xvfb xauth gcc libx11-dev fonts-droid-fallback"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
export MONO_IOMAP=all

case "${1:-}" in
  test)
    dotnet build -nologo tests/HandBoxLaunch.Tests.vbproj
    exec timeout 900 xvfb-run -a -s "-screen 0 1280x800x24" mono tests/bin/Debug/xunit.console.exe \
      tests/bin/Debug/HandBoxLaunch.Tests.dll -noappdomain -noshadow -parallel none -verbose
    ;;
  start)
    dotnet build -nologo src/HandBoxLaunch.vbproj
    if [ -z "${DISPLAY:-}" ]; then
      exec xvfb-run -n 99 -s "-screen 0 1280x800x24 -ac" mono src/bin/Debug/HandBoxLaunch.exe
    fi
    exec mono src/bin/Debug/HandBoxLaunch.exe
    ;;
  *)
    dotnet build -nologo src/HandBoxLaunch.vbproj
    ;;
esac
