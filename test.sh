#!/usr/bin/env bash
# Builds everything and runs all the tests under Mono, each test assembly in its own output
# folder, against the stand-ins that stubs/up.sh starts. Ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build MSDS.slnx -nologo -v q || exit 1
. stubs/up.sh
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passed=0
failed=0
for tests in 001_MSDSManagement/tests/bin/Debug/net48/MSDSManagement.Tests.dll \
             002_REPLERRXLib/tests/bin/Debug/net48/Interop.REPLERRXLib.Tests.dll \
             003_SQLDISTXLib/tests/bin/Debug/net48/Interop.SQLDISTXLib.Tests.dll; do
  output=$(cd "$(dirname "$tests")" && timeout 900 mono "$runner" "$(basename "$tests")" -noappdomain -parallel none 2>&1)
  echo "$output"
  summary=$(echo "$output" | grep -E "Total: [0-9]+" | tail -n 1)
  if [ -z "$summary" ]; then failed=$((failed + 1)); continue; fi
  total=$(echo "$summary" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  bad=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 + \2 + \3/')
  failed=$((failed + bad))
  passed=$((passed + total - bad))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
