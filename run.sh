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

# Starts Xvfb on a display that Xvfb itself finds free (-displayfd), for the rest of this script.
# xvfb-run tries ten numbers from 99 and then runs the command with no display, which happens when
# other servers on this machine's network already listen on them. -noreset: a server that resets
# when its last client leaves refuses a client that connects meanwhile.
start_xvfb() {
  local fifo number
  fifo="$(mktemp -u)"
  mkfifo "$fifo"
  Xvfb -displayfd 3 -noreset -nolisten tcp -screen 0 1280x1024x24 3>"$fifo" >/dev/null 2>&1 &
  trap "kill $! 2>/dev/null; wait $! 2>/dev/null || true" EXIT
  read -r number < "$fifo" || { echo "Xvfb failed to start" >&2; exit 1; }
  rm -f "$fifo"
  export DISPLAY=":$number"
}

case "${1:-test}" in
  test)
    export XDG_DATA_HOME="$(mktemp -d)"
    install_data
    runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    status=0
    rm -f out/results.xml
    start_xvfb
    mono "$runner" out/GameVibe.Tests.exe -noappdomain -parallel none -xml out/results.xml || status=$?
    sed -n 's/.*<assembly .* passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' out/results.xml
    exit $status ;;
  start)
    install_data
    shift
    # An X display already set (such as a running Xvfb) is used; otherwise Xvfb is started.
    [ -n "${DISPLAY:-}" ] || start_xvfb
    mono out/GameVibe.exe "$@" ;;
esac
