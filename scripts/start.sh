#!/usr/bin/env bash
# Starts the program under Mono with the module stand-in joined to a pseudo-terminal, building
# both first if needed. Usage: start.sh [iCP12|iCM12] [inputs file]
set -euo pipefail
cd "$(dirname "$0")/.."
model="${1:-iCP12}"
inputs="$(realpath "${2:-stubs/inputs-example.txt}")"
[ -f src/bin/Debug/net48/iCP12DAQ.exe ] || dotnet build src/iCP12DAQ.vbproj
[ -f stubs/ModuleStandIn/bin/Debug/net48/ModuleStandIn.exe ] || dotnet build stubs/ModuleStandIn/ModuleStandIn.vbproj
source scripts/mono-env.sh
port="$PWD/obj/ttyDAQ"
socat PTY,link="$port",raw,echo=0 \
    EXEC:"mono $PWD/stubs/ModuleStandIn/bin/Debug/net48/ModuleStandIn.exe $model $inputs" &
socat_pid=$!
trap 'kill $socat_pid 2>/dev/null' EXIT
while [ ! -e "$port" ]; do sleep 0.1; done
echo "Module stand-in ($model, inputs from $inputs) on port: $port"
mono src/bin/Debug/net48/iCP12DAQ.exe
