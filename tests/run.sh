#!/usr/bin/env bash
# The test command: builds everything, then for each test class starts the stand-in SQL Server (stubs/sqlserver.sh)
# on a fresh data folder and runs that class's xUnit tests under Mono and Xvfb, with the runner copied beside them.
# Each class gets its own program process, database and home folder (Mono keeps the file dialog's last folder there).
# Arguments go to the runner.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build Office_auto.slnx -nologo -v q
out=tests/bin/Debug/net48
passed=0; failed=0
for class in $(grep -ho 'Public Class [A-Za-z]*Tests' tests/*.vb | awk '{print $3}'); do
  # A second try when no results came (seen once: xvfb-run -a took a display whose last server was still closing).
  for try in 1 2; do
    bash stubs/sqlserver.sh up 1433 "$(mktemp -d)" >/dev/null
    rm -f "$out/results.xml"
    HOME=$(mktemp -d) MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1000x24" mono "$out/xunit.console.exe" "$out/Officeauto.Tests.exe" \
      -noshadow -noappdomain -parallel none -class "Officeauto.Tests.$class" -xml "$out/results.xml" "$@" || true
    bash stubs/sqlserver.sh down
    [ -f "$out/results.xml" ] && break
  done
  # Counted from the results file: the runner may die in Mono's finalizers after writing it.
  p=$(grep -o '<assembly [^>]*' "$out/results.xml" 2>/dev/null | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*' || echo 0)
  f=$(grep -o '<assembly [^>]*' "$out/results.xml" 2>/dev/null | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*' || echo 1)
  passed=$((passed + p)); failed=$((failed + f))
done
echo "$passed passed, $failed failed"
[ "$failed" = 0 ] && [ "$passed" -gt 0 ]
