#!/bin/bash
# Builds every part (the program, its libraries and stand-ins) and runs the tests.
# Needs PostgreSQL running on this machine; db/setup.sh creates and loads the databases.
set -euo pipefail
cd "$(dirname "$0")"
bash db/setup.sh
bash stubs/Printer/setup.sh
dotnet build tests/BriraTo.Tests/BriraTo.Tests.vbproj -c Release -nologo -v q
OUT=tests/BriraTo.Tests/bin/Release/net48
if [ -n "${BRIRATO_OUT:-}" ]; then OUT="$BRIRATO_OUT/bin/BriraTo.Tests/Release/net48"; fi
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
cd "$OUT"
MONO_IOMAP=all xvfb-run -a mono "$RUNNER" BriraTo.Tests.dll --noresult --labels=Before "$@"
