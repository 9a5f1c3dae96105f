#!/usr/bin/env bash
# Builds the solution and runs every test assembly under Mono; prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build TalnoDor.sln -nologo -v q || exit 1
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)
passed=0; failed=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  home=$(mktemp -d)
  out=$(HOME=$home XDG_CONFIG_HOME=$home/.config timeout 900 xvfb-run -a mono "$runner" "$dll" -noappdomain 2>&1); echo "$out"
  rm -rf "$home"
  line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
  total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/'); errs=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  fail=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); skip=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
  passed=$((passed + total - fail - skip)); failed=$((failed + fail + errs))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
