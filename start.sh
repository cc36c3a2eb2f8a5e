#!/usr/bin/env bash
# Builds ReturnForm52 if needed and starts it under Mono: bash start.sh [D|C|F]
set -euo pipefail
cd "$(dirname "$0")"
[ -f src/bin/Debug/net48/ReturnForm52.exe ] || dotnet build -nologo -v q src/ReturnForm52.vbproj
export MONO_IOMAP=all
exec mono src/bin/Debug/net48/ReturnForm52.exe "${1:-D}"
