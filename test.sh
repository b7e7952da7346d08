#!/usr/bin/env bash
# Builds the program, its tests and the stand-ins, then runs every test under Mono with a fresh
# registry, home, relay file and shutdown log, on Xvfb where there is no display.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/src" -nologo -v q
dotnet build "$here/tests" -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
RUN=$(mktemp -d)
source "$here/stubs/env.sh"
cd "$here/tests/bin/Debug/net48"
run() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a "$@"; fi; }
set +e
run mono --debug "$runner" AutoShutdownApp.Tests.dll -noshadow -appdomains denied -xml "$RUN/results.xml" "$@"
rc=$?
# The plain closing line: N passed, N failed.
sed -n 's/.*<assembly .*total="\([0-9]*\)".*passed="\([0-9]*\)".*failed="\([0-9]*\)".*/\2 passed, \3 failed/p' "$RUN/results.xml" 2>/dev/null | head -1
exit $rc
