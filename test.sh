#!/bin/bash
# Builds every part into out/ and runs every part's tests (xunit under Mono, in Xvfb).
set -u
cd "$(dirname "$0")"
dotnet build Security.sln -nologo -v q -clp:NoSummary || exit 1
export MONO_IOMAP=all
# The tests reach the server stand-ins (stubs/servers) through this setting; they start them.
export http_proxy=http://127.0.0.1:8632
passed=0; failed=0
for dll in */tests/bin/Debug/net48/*.Tests.dll; do
  dir=$(dirname "$dll"); name=$(basename "$dll" .dll)
  rm -f "$dir/$name.xml"
  (cd "$dir" && timeout 1800 xvfb-run -a mono xunit.console.exe "$name.dll" -noshadow -xml "$name.xml")
  # The counts come from the results file: Mono may still be finishing the test domain after the summary.
  counts=$(grep -o '<assembly [^>]*>' "$dir/$name.xml" 2>/dev/null | grep -o ' \(passed\|failed\|errors\)="[0-9]*"' | tr -dc '0-9 ')
  if [ -z "$counts" ]; then echo "$name: no results"; failed=$((failed + 1)); continue; fi
  read -r p f e <<<"$counts"
  passed=$((passed + p)); failed=$((failed + f + e))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
