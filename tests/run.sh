#!/usr/bin/env bash
# The test command: builds everything, starts the stand-in SQL Server (stubs/sqlserver.sh) on a fresh data folder,
# and runs the xUnit tests under Mono and Xvfb with the runner copied beside them.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build Office_auto.slnx -nologo -v q
data=$(mktemp -d)
bash stubs/sqlserver.sh up 1433 "$data"
trap 'bash stubs/sqlserver.sh down' EXIT
out=tests/bin/Debug/net48
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1000x24" mono "$out/xunit.console.exe" "$out/Officeauto.Tests.dll" -noshadow -parallel none "$@" | tee /tmp/officeauto-tests.log
rc=${PIPESTATUS[0]}
set -e
awk '/Total: [0-9]+/ { gsub(",", ""); for (i = 1; i <= NF; i++) { if ($i == "Total:") t = $(i+1); if ($i == "Failed:") f = $(i+1); if ($i == "Errors:") e = $(i+1) } print t - f - e " passed, " f + e " failed" }' /tmp/officeauto-tests.log
exit $rc
