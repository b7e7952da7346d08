#!/usr/bin/env bash
# Starts AutoShutdownApp under Mono with the stand-ins of stubs/. Settings, relay file
# (TIMERBOARD_RELAY: 1 time left, 0 time over) and shutdown log stay in RUN (default .run/).
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/src" -nologo -v q
RUN=$(mkdir -p "${RUN:-$here/.run}" && cd "${RUN:-$here/.run}" && pwd)
source "$here/stubs/env.sh"
cd "$here/src/bin/Debug/net48"
if [ -n "${DISPLAY:-}" ]; then exec mono AutoShutdownApp.exe; else exec xvfb-run -a mono AutoShutdownApp.exe; fi
