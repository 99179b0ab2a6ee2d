#!/bin/bash
# Starts the program: builds it when needed, sets up the host (stubs/host.sh) and runs it from the
# folder it is started in, outside the program's own.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
dotnet build -v q "$HERE/DorreTra/src/DorreTra.vbproj" >/dev/null
. "$HERE/stubs/host.sh"
exec mono "$HERE/DorreTra/src/bin/Debug/net48/DorreTra.exe"
