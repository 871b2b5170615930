#!/usr/bin/env bash
# Builds every program, the W98_prt stand-in and the tests, then runs each test project with
# xunit.console under Mono and Xvfb, from its own output folder (which holds that program's data).
set -uo pipefail
cd "$(dirname "$0")"
dotnet build Programy.sln -nologo -v q || exit 1
passed=0; failed=0; status=0
for dll in tests/*/bin/*.Tests.dll tests/*/bin/*/*.Tests.dll; do
  out=$(cd "$(dirname "$dll")" && MONO_IOMAP=all xvfb-run -a mono xunit.console.exe "$(basename "$dll")" -noappdomain -parallel none 2>&1)
  rc=$?
  echo "$out"
  [ $rc -eq 0 ] || status=1
  line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -n 1)
  [ -n "$line" ] || { status=1; continue; }
  total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  bad=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+), Failed: ([0-9]+).*/\1 \2/' | awk '{print $1+$2}')
  passed=$((passed + total - bad)); failed=$((failed + bad))
done
echo "Tests: $passed passed, $failed failed"
exit $status
