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
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1000x24" mono "$out/xunit.console.exe" "$out/Officeauto.Tests.dll" -noshadow -noappdomain -parallel none -xml "$out/results.xml" "$@"
set -e
# The closing line from the results file: the runner may die in Mono's finalizers after writing it.
passed=$(grep -o '<assembly [^>]*' "$out/results.xml" | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
failed=$(grep -o '<assembly [^>]*' "$out/results.xml" | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
echo "$passed passed, $failed failed"
[ "$failed" = 0 ] && [ "$passed" -gt 0 ]
