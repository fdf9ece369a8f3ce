#!/bin/bash
# Builds every project and runs the tests under Mono, one test assembly at a time; ends with
# "Tests: N passed, N failed".
cd "$(dirname "$0")"
export MONO_IOMAP=all DISPLAY=${DISPLAY:-:99}
dotnet build All.slnx -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls -d ~/.nuget/packages/nunit.consolerunner/3.16.3/tools)/nunit3-console.exe
passed=0 failed=0 rc=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  name=$(basename "$dll" .dll)
  out=$(mktemp)
  timeout 1500 mono "$runner" --noheader --inprocess --result="$name.TestResult.xml" "$dll" | tee "$out"
  [ "${PIPESTATUS[0]}" = 0 ] || rc=1
  line=$(grep -o 'Test Count: [0-9]*, Passed: [0-9]*, Failed: [0-9]*' "$out")
  if [ -n "$line" ]; then
    passed=$((passed + $(echo "$line" | sed 's/.*Passed: \([0-9]*\).*/\1/')))
    failed=$((failed + $(echo "$line" | sed 's/.*Failed: \([0-9]*\).*/\1/')))
  else
    failed=$((failed + 1)); rc=1
  fi
  rm -f "$out"
done
echo "Tests: $passed passed, $failed failed"
exit $rc
