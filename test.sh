#!/usr/bin/env bash
# Builds every part (build.proj) and runs the tests under Mono; ends with "N passed, N failed".
set -eu
cd "$(dirname "$0")"
B=${BuildDir:-build/}
export MONO_IOMAP=all
if ! dotnet msbuild build.proj -restore -v:q -nologo -clp:NoSummary > ${B%/}.log 2>&1; then
  grep -E ': error |error MSB' ${B%/}.log | sort -u | head -50
  echo "build failed"; echo "0 passed, 1 failed"; exit 1
fi
bash stubs/SqlServer/service.sh start
trap 'bash stubs/SqlServer/service.sh stop' EXIT
runner=$(ls -d ~/.nuget/packages/nunit.consolerunner/*/tools/nunit3-console.exe | tail -1)
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" ${B}bin/Tests.dll --inprocess --result=${B}TestResult.xml --noheader || true
passed=$(grep -o 'passed="[0-9]*"' ${B}TestResult.xml | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' ${B}TestResult.xml | head -1 | tr -dc 0-9)
echo "${passed:-0} passed, ${failed:-1} failed"
[ "${failed:-1}" = 0 ] && [ "${passed:-0}" != 0 ]
