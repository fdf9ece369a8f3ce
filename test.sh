#!/bin/bash
# Builds every project and runs the tests under Mono; ends with "N passed, N failed".
cd "$(dirname "$0")"
export MONO_IOMAP=all DISPLAY=${DISPLAY:-:99}
dotnet build All.slnx -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls -d ~/.nuget/packages/nunit.consolerunner/3.16.3/tools)/nunit3-console.exe
mono "$runner" --noheader --inprocess --result=TestResult.xml tests/*/bin/Debug/net48/*.Tests.dll | tee /tmp/nunit.out
rc=${PIPESTATUS[0]}
python3 - <<'PY'
import re
t = open('/tmp/nunit.out').read()
m = re.search(r'Test Count: \d+, Passed: (\d+), Failed: (\d+)', t)
print("Tests: %s passed, %s failed" % (m.group(1), m.group(2)) if m else "Tests: 0 passed, 1 failed")
PY
exit $rc
