#!/usr/bin/env bash
# Builds, then runs each test class in its own test host: the program's forms are default
# instances, so a class starts with none of another class's windows open.
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build stubs/SqlServer/SqlServer.vbproj -v q || exit 1
dotnet build tests/SyvaNex.Tests.vbproj -v q || exit 1
rc=0; passed=0; failed=0
for c in $(grep -l "<Fact" tests/*.vb | xargs -n1 basename | sed 's/\.vb$//'); do
  out=$(dotnet test tests/SyvaNex.Tests.vbproj --no-build --filter "FullyQualifiedName~SyvaNex.Tests.$c." 2>&1)
  echo "$out" | grep -E "^\s+Failed |Error Message|^\s+(Assert|Expected|Actual)" -A2 | head -40
  p=$(echo "$out" | grep -oE 'Passed: +[0-9]+' | grep -oE '[0-9]+' | tail -1)
  f=$(echo "$out" | grep -oE 'Failed: +[0-9]+' | grep -oE '[0-9]+' | tail -1)
  echo "$c: ${p:-0} passed, ${f:-0} failed"
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
  [ -n "$f" ] && [ "$f" != 0 ] && rc=1
  echo "$out" | grep -qE 'Passed!|Failed!' || rc=1
done
echo "Total: $passed passed, $failed failed"
exit $rc
