#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins (stubs/start.sh) and runs every test
# with the NUnit console runner under Mono in Xvfb, for a fresh user profile. Needs root.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Sysaria.Tests.vbproj -nologo -v q
dotnet build stubs/updater/Updater.vbproj -nologo -v q -o /tmp/sysaria-updater
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/nunit.consolerunner/3.22.0/tools/nunit3-console.exe"
gcc -shared -fPIC -O2 -o /tmp/sysaria-winpath.so stubs/winpath.c -ldl
profile=$(mktemp -d)
export SYSARIA_HOME=$profile
if [ -n "${SYSARIA_KEEP_STUBS:-}" ]; then  # stand-ins already running: leave them as they are
  trap 'rm -rf "$profile"' EXIT
  bash stubs/start.sh --registry-only
else
  trap 'bash stubs/stop.sh; rm -rf "$profile"' EXIT
  bash stubs/start.sh
fi
HOME=$profile MONO_IOMAP=all LD_PRELOAD=/tmp/sysaria-winpath.so \
  xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono "$runner" tests/bin/Debug/net48/Sysaria.Tests.dll --inprocess --noheader \
  --result="$profile/TestResult.xml" "$@" || status=$?
if [ -f "$profile/TestResult.xml" ]; then
  sed -n 's/.*<test-run [^>]*passed="\([0-9]*\)" failed="\([0-9]*\)".*/\1 passed, \2 failed/p' "$profile/TestResult.xml" | head -1
fi
exit ${status:-0}
