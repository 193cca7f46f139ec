#!/usr/bin/env bash
# Builds every project of Lockdown.sln (tests included) and runs all tests under Mono.
# Last line: "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Lockdown.sln -nologo -v:q -clp:NoSummary -m:4 || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe 2>/dev/null | head -1)
passed=0; failed=0; rc=0
for dll in tests/*/bin/Debug/*.Tests.dll; do
  [ -f "$dll" ] || continue
  out=$(mktemp)
  # A run that hangs gets SIGQUIT first (Mono prints every thread's stack), then is killed.
  timeout -s QUIT -k 30 900 mono "$runner" "$dll" -parallel none 2>&1 | tee "$out"
  line=$(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$out" | tail -1)
  if [ -z "$line" ]; then failed=$((failed+1)); rc=1; continue; fi
  t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
  f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
  passed=$((passed + t - f - s)); failed=$((failed + f + e))
  rm -f "$out"
done
[ "$failed" -gt 0 ] && rc=1
[ "$passed" -eq 0 ] && rc=1
echo "$passed passed, $failed failed"
exit $rc
