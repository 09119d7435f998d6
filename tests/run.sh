#!/usr/bin/env bash
# Builds the whole solution, then runs every test assembly with xunit's console runner under Mono
# (windows under Xvfb) and ends with the line "N passed, N failed".
set -u
top=$(cd "$(dirname "$0")/.." && pwd)
cd "$top"
dotnet build C1DigiUserSoft.slnx -nologo -v q || exit 1
runner=$(ls "$HOME"/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
status=0; passed=0; failed=0
for dll in tests/*/bin/Debug/*Tests.dll; do
  out=$(xvfb-run -a mono "$runner" "$dll" -noshadow 2>&1); rc=$?
  echo "$out"
  line=$(echo "$out" | grep -E 'Total: [0-9]+' | tail -1)
  [ -n "$line" ] || { status=1; continue; }
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/'); e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); s=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  passed=$((passed + t - f - s - e)); failed=$((failed + f + e))
  [ $rc -eq 0 ] || status=1
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ] || status=1
exit $status
