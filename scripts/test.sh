#!/usr/bin/env bash
# Builds the program and runs its tests under Mono, on a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/mono-env.sh
xvfb-run -a dotnet test tests/iCP12DAQ.Tests.vbproj "$@"
