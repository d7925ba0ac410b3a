#!/usr/bin/env bash
# Builds the launcher and its stand-ins when needed, starts the web stand-in (server queries and
# the update site) on 127.0.0.1 and opens the launcher's main window under Mono on the current X
# display, with http_proxy pointing at the web stand-in.
cd "$(dirname "$0")"
for project in src/ARMA2Launcher.vbproj stubs/game/game.vbproj stubs/web/web.vbproj; do
  dotnet build "$project" -v q -nologo >/dev/null || exit 1
done
port=${WEB_PORT:-18080}
mono stubs/web/bin/Debug/net48/web.exe "$port" &
web=$!
trap 'kill $web' EXIT
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all mono src/bin/Debug/net48/ARMA2Launcher.exe "$@"
