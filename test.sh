#!/usr/bin/env bash
# Builds every part (build.proj) and runs the tests under Mono; ends with "N passed, N failed".
set -eu
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet msbuild build.proj -restore -v:q -nologo -clp:NoSummary -p:WarningLevel=0 | grep -v ': warning ' || true
test -f build/bin/Tests.dll -a -f build/bin/InventoryAccount.exe || { echo "build failed"; echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d ~/.nuget/packages/nunit.consolerunner/*/tools/nunit3-console.exe | tail -1)
mono "$runner" build/bin/Tests.dll --inprocess --result=build/TestResult.xml --noheader || true
passed=$(grep -o 'passed="[0-9]*"' build/TestResult.xml | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' build/TestResult.xml | head -1 | tr -dc 0-9)
echo "${passed:-0} passed, ${failed:-1} failed"
[ "${failed:-1}" = 0 ] && [ "${passed:-0}" != 0 ]
