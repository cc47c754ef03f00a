#!/bin/bash
# Builds the program, sets up the databases and starts it on the display in $DISPLAY
# (or on a virtual one under xvfb-run when there is none).
set -euo pipefail
cd "$(dirname "$0")"
bash db/setup.sh
bash stubs/Printer/setup.sh
dotnet build BriraTo/BriraTo.vbproj -c Release -nologo -v q
OUT=BriraTo/bin/Release/net48
if [ -n "${BRIRATO_OUT:-}" ]; then OUT="$BRIRATO_OUT/bin/BriraTo/Release/net48"; fi
cd "$OUT"
if [ -n "${DISPLAY:-}" ]; then
  MONO_IOMAP=all mono BriraTo.exe
else
  MONO_IOMAP=all xvfb-run -a mono BriraTo.exe
fi
