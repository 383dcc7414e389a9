#!/usr/bin/env bash
# Builds the program if needed and starts it under Mono.
set -euo pipefail
cd "$(dirname "$0")/.."
[ -f src/bin/Debug/net48/iCP12DAQ.exe ] || dotnet build src/iCP12DAQ.vbproj
export MONO_IOMAP=all
exec mono src/bin/Debug/net48/iCP12DAQ.exe
