#!/usr/bin/env bash
# Builds the launcher, its stand-ins and the tests, runs the tests under Mono on a virtual X display
# and prints "N passed, N failed". Run from the project's root: bash tests/run.sh
set -u
cd "$(dirname "$0")/.."
dotnet build tests/ARMA2Launcher.Tests.vbproj -v q -nologo || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export HOME=$(mktemp -d) MONO_IOMAP=all
out=$(mktemp)
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/ARMA2Launcher.Tests.dll -parallel none 2>&1 | tee "$out"
code=${PIPESTATUS[0]}
line=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' "$out" | tail -1)
total=$(echo "$line" | sed -E 's/Total: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
[ -n "$line" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed)) passed, $((failed + errors)) failed"
exit $code
