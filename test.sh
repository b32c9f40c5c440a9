#!/usr/bin/env bash
# Builds DIRT, its native stand-in and the tests, and runs the tests under Mono.
# Needs a display: the user's own, or Xvfb's (DISPLAY=:99 after "Xvfb :99 &").
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all ALSA_CONFIG_PATH="/usr/share/alsa/alsa.conf:$PWD/stubs/asound.conf"
dotnet test tests/DIRT.Tests.vbproj "$@"
