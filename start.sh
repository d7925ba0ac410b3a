#!/usr/bin/env bash
# Builds the launcher when needed and opens its main window under Mono on the current X display.
cd "$(dirname "$0")"
for project in src/ARMA2Launcher.vbproj stubs/game/game.vbproj; do
  dotnet build "$project" -v q -nologo >/dev/null || exit 1
done
MONO_IOMAP=all exec mono src/bin/Debug/net48/ARMA2Launcher.exe "$@"
