#!/bin/sh
# Builds CommPort and starts it under Mono, with the stand-ins from stubs/ built beside it.
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
exec mono src/bin/Debug/net48/CommPort.exe
