#!/bin/bash
# Builds and runs all tests: starts the database stand-in and, without a display, Xvfb.
set -e
cd "$(dirname "$0")/.."
bash stubs/sqlserver/start.sh
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  xdpyinfo -display $DISPLAY >/dev/null 2>&1 || { Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 2; }
fi
export LANG=C MONO_IOMAP=all MONO_REGISTRY_PATH=/tmp/dorretra-registry
# Mono's registry gets the Windows user-profile key in which the login screen sets the short date.
mkdir -p "$MONO_REGISTRY_PATH/Users/s-1-5-21-1000000000-1000000000-1000000000-1001/control panel/international"
dotnet test Parking.slnx -m:1 -nodeReuse:false --disable-build-servers --blame-hang-timeout 5m --blame-hang-dump-type none
