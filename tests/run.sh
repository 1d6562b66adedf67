#!/usr/bin/env bash
# Builds the program and its tests, runs them under Xvfb and Mono; optional argument: a test class name filter.
cd "$(dirname "$0")/.." || exit 2
dotnet build tests/NumberPDF.Tests.vbproj -v q -nologo 2>&1 | grep -E "error|rror\(s\)" | sort -u
[ "${PIPESTATUS[0]}" -eq 0 ] || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
filter=(); [ -n "$1" ] && filter=(-class "$1")
export MONO_IOMAP=all
log=$(mktemp)
# Mono may not leave after the runner's summary (the program's windows live on a test thread): stop it then.
timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/NumberPDF.Tests.dll -parallel none -noappdomain "${filter[@]}" > "$log" 2>&1 &
runner_pid=$!
while kill -0 $runner_pid 2>/dev/null && ! grep -q "Total: [0-9]" "$log"; do sleep 1; done
sleep 2; pkill -f "xunit.console.exe tests/bin/Debug/net48/NumberPDF.Tests.dll" 2>/dev/null; wait $runner_pid 2>/dev/null
out=$(cat "$log"); rm -f "$log"
echo "$out" | grep -vE "^\s*$|^\s+at |wrapper managed|Inner Stack|Stack Trace" | tail -150
total=$(echo "$out" | grep -oE "Total: [0-9]+" | tail -1 | grep -oE "[0-9]+")
failed=$(echo "$out" | grep -oE "Failed: [0-9]+" | tail -1 | grep -oE "[0-9]+")
errors=$(echo "$out" | grep -oE "Errors: [0-9]+" | tail -1 | grep -oE "[0-9]+")
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
failed=$((failed + errors))
echo "$((total - failed)) passed, $failed failed"
[ "$failed" -eq 0 ]
