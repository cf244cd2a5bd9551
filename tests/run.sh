#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono and Xvfb.
# Prints "N passed, N failed" at the end and exits 1 on a failure.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/RAINBOWMultiDev.Tests.vbproj -nologo -v q || exit 1
runner=~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
result=$(mktemp -d)
HOME=$result MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Debug/net48/RAINBOWMultiDev.Tests.dll -noshadow -xml "$result/result.xml"
status=$?
passed=$(grep -o 'passed="[0-9]*"' "$result/result.xml" | head -1 | grep -o '[0-9]*')
failed=$(grep -o 'failed="[0-9]*"' "$result/result.xml" | head -1 | grep -o '[0-9]*')
echo "${passed:-0} passed, ${failed:-0} failed"
[ "$status" -eq 0 ] && [ "${failed:-1}" -eq 0 ]
