# Sourced by run.sh and test.sh: puts the stand-ins of stubs/ in place for Mono (README).
# RUN is the folder that keeps the registry, home, relay file and shutdown log of a run.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
bash "$stubs/build.sh"
mkdir -p "$RUN/registry" "$RUN/home"
[ -f "$RUN/relay" ] || echo 1 > "$RUN/relay"
export PATH="$stubs/bin:$PATH"
export LD_LIBRARY_PATH="$stubs/out${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
# Mono's own config maps kernel32.dll onto the runtime itself, so that stand-in is preloaded.
export LD_PRELOAD="$stubs/out/libtimerboard.so:$stubs/out/libkernel32.so"
export MONO_REGISTRY_PATH="$RUN/registry" HOME="$RUN/home" MONO_IOMAP=all
export TIMERBOARD_RELAY="${TIMERBOARD_RELAY:-$RUN/relay}" SHUTDOWN_LOG="${SHUTDOWN_LOG:-$RUN/shutdown.log}"
