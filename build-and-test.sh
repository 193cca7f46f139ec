#!/usr/bin/env bash
# Builds every project of Lockdown.sln (tests included) and runs all tests under Mono.
# Last line: "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# A native crash prints its native and managed stack and ends the run at once. Without it Mono's
# crash reporter (its "Telemetry Dumper", then gdb) can hang until the timeout when the crash came
# from inside malloc ("double free or corruption"), whose locks it then waits for.
export MONO_DEBUG="${MONO_DEBUG:+$MONO_DEBUG,}no-gdb-backtrace"
dotnet build Lockdown.sln -nologo -v:q -clp:NoSummary -m:4 || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe 2>/dev/null | head -1)
passed=0; failed=0; rc=0
# One run of a test project, its output kept in $2. The slowest takes under 2 minutes, under 4 on a
# busy machine where failing tests wait out their timeouts: a run that hangs gets SIGQUIT after 10
# (Mono prints every thread's stack), then is killed.
run_tests() {
  timeout -s QUIT -k 30 600 mono "$runner" "$1" -parallel none 2>&1 | tee "$2"
}
# The run's summary line, empty when it crashed or hung.
summary() {
  grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$1" | tail -1
}
for dll in tests/*/bin/Debug/*.Tests.dll; do
  [ -f "$dll" ] || continue
  out=$(mktemp)
  run_tests "$dll" "$out"; line=$(summary "$out")
  # A run with no summary line ended in a crash or a hang, not in a failed test: it runs once more.
  if [ -z "$line" ]; then
    echo "$(basename "$dll"): the run ended with no summary line; running it once more"
    run_tests "$dll" "$out"; line=$(summary "$out")
  fi
  rm -f "$out"
  if [ -z "$line" ]; then failed=$((failed+1)); rc=1; continue; fi
  t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
  f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
  passed=$((passed + t - f - s)); failed=$((failed + f + e))
done
[ "$failed" -gt 0 ] && rc=1
[ "$passed" -eq 0 ] && rc=1
echo "$passed passed, $failed failed"
exit $rc
