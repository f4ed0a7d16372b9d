#!/usr/bin/env bash
# GameVibe's build, test and start command.
#   ./run.sh test            builds everything into out/ and runs the tests under Xvfb
#   ./run.sh start [-Silent] builds, installs the sounds and stand-in plugins, starts GameVibe
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/GameVibe.Tests.vbproj -o out -nologo -v quiet -clp:ErrorsOnly
export MONO_IOMAP=all

# Sounds and the stand-in audio plugins go into the data folder when they are missing.
install_data() {
  local data="${XDG_DATA_HOME:-$HOME/.local/share}/GameVibe"
  mkdir -p "$data/Sounds" "$data/AudioPlugins"
  cp -n out/Sounds/*.wav "$data/Sounds/"
  cp -n out/*_GameVibePlugin.dll "$data/AudioPlugins/"
}

case "${1:-test}" in
  test)
    export XDG_DATA_HOME="$(mktemp -d)"
    install_data
    runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    status=0
    rm -f out/results.xml
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" out/GameVibe.Tests.exe -noappdomain -parallel none -xml out/results.xml || status=$?
    sed -n 's/.*<assembly .* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' out/results.xml
    exit $status ;;
  start)
    install_data
    shift
    # An X display already set (such as a running Xvfb) is used; otherwise Xvfb is started.
    if [ -n "${DISPLAY:-}" ]; then mono out/GameVibe.exe "$@"
    else xvfb-run -a -s "-screen 0 1280x1024x24" mono out/GameVibe.exe "$@"; fi ;;
esac
