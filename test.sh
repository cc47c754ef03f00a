#!/bin/bash
# Builds every part (the program, its libraries and stand-ins) and runs the tests.
# Needs PostgreSQL running on this machine; db/setup.sh creates and loads the databases.
set -euo pipefail
cd "$(dirname "$0")"
bash db/setup.sh --fresh
bash stubs/Printer/setup.sh
dotnet build tests/BriraTo.Tests/BriraTo.Tests.vbproj -c Release -nologo -v q
OUT=tests/BriraTo.Tests/bin/Release/net48
if [ -n "${BRIRATO_OUT:-}" ]; then OUT="$BRIRATO_OUT/bin/BriraTo.Tests/Release/net48"; fi
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
cd "$OUT"
# A test that hangs (a modal window nobody answers) is stopped after 25 minutes and fails the run.
# In the runner's own process: on Mono, NUnit 3.16.3's separate agent may exit before its answer to
# the runner's Stop arrives, and the runner then ends with "RemotingException: Connection closed"
# and no "Test Count" line.
LOG=$(mktemp)
set +e
MONO_IOMAP=all timeout -k 30 25m xvfb-run -a mono "$RUNNER" BriraTo.Tests.dll --inprocess --noresult --labels=Before "$@" | tee "$LOG"
RC=${PIPESTATUS[0]}
set -e
[ "$RC" = 124 ] && echo "The tests ran longer than 25 minutes and were stopped."
# NUnit's "Test Count: 52, Passed: 50, Failed: 2, ..., Skipped: 0" as a closing line.
SUMMARY=$(grep -m1 "Test Count:" "$LOG" || true)
rm -f "$LOG"
if [ -n "$SUMMARY" ]; then
  n() { sed -E "s/.*$1: ([0-9]+).*/\\1/" <<<"$SUMMARY"; }
  echo "$(n Passed) passed, $(n Failed) failed, $(n Skipped) skipped"
elif [ "$RC" = 0 ]; then
  RC=1
fi
exit "$RC"
