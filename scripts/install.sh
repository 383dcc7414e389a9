#!/usr/bin/env bash
# Installs what the program, its tests and its start command need, from Debian's packages.
set -euo pipefail
apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth socat xdg-utils
