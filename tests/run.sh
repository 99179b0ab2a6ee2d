#!/bin/bash
# Builds and runs all tests on the host the program expects (stubs/host.sh).
set -e
cd "$(dirname "$0")/.."
. stubs/host.sh
dotnet test Parking.slnx -m:1 -nodeReuse:false --disable-build-servers --blame-hang-timeout 5m --blame-hang-dump-type none
