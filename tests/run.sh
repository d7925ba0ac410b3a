#!/usr/bin/env bash
# Builds the launcher, its stand-ins and the tests, starts the web stand-in, runs the tests under
# Mono on a virtual X display and prints "N passed, N failed". Run from the project's root:
#   bash tests/run.sh
set -u
cd "$(dirname "$0")/.."
for project in tests/ARMA2Launcher.Tests.vbproj stubs/web/web.vbproj; do
  dotnet build "$project" -v q -nologo || exit 1
done
bin=tests/bin/Debug/net48
# The runner is copied beside the tests, so that the program finds its files (countryabbr.txt,
# External Applications) beside the running executable, as it does when it runs by itself.
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$bin/"
export HOME=$(mktemp -d) MONO_IOMAP=all
# The web stand-in serves a copy of the update site, which the update tests change.
export A2L_SITE=$HOME/site
cp -r stubs/web/site "$A2L_SITE"
port=${WEB_PORT:-18081}
mono stubs/web/bin/Debug/net48/web.exe "$port" "$A2L_SITE" &
web=$!
trap 'kill $web' EXIT
export http_proxy=http://127.0.0.1:$port
out=$(mktemp)
timeout 1500 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$bin/xunit.console.exe" "$bin/ARMA2Launcher.Tests.dll" -parallel none "$@" 2>&1 | tee "$out"
code=${PIPESTATUS[0]}
line=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$out" | tail -1)
[ -n "$line" ] || { echo "0 passed, 1 failed"; exit 1; }
read -r total errors failed skipped <<<"$(echo "$line" | tr -cs '0-9' ' ')"
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
exit $code
