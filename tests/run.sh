#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under mono with the serial port stand-in
# (stubs/comports.sh), an X display (Xvfb where none is set) and settings in a temporary folder.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests -v q -nologo
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :98 -screen 0 1024x768x24 >/dev/null 2>&1 &
  trap 'kill $!' EXIT
  export DISPLAY=:98
  sleep 1
fi
XDG_DATA_HOME=$(mktemp -d)
export XDG_DATA_HOME
packages=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
bash stubs/comports.sh timeout 300 mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  "$PWD/tests/bin/Debug/net48/ComSwitcherII.Tests.dll" -noshadow "$@"
