#!/bin/bash
# Builds every part into out/ and runs every part's tests (xunit under Mono, in Xvfb).
set -u
cd "$(dirname "$0")"
dotnet build Security.sln -nologo -v q -clp:NoSummary || exit 1
export MONO_IOMAP=all
# The tests reach the server stand-ins (stubs/servers) through this setting; they start them.
export http_proxy=http://127.0.0.1:8632
passed=0; failed=0; status=0
for dll in */tests/bin/Debug/net48/*.Tests.dll; do
  dir=$(dirname "$dll")
  out=$(cd "$dir" && xvfb-run -a mono xunit.console.exe "$(basename "$dll")" -noshadow 2>&1) || status=1
  echo "$out"
  line=$(echo "$out" | grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' | tail -1)
  [ -z "$line" ] && { status=1; continue; }
  read -r total errors fails <<<"$(echo "$line" | grep -o '[0-9]\+' | tr '\n' ' ')"
  passed=$((passed + total - fails)); failed=$((failed + fails + errors))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $status || exit 1
