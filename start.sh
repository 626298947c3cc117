#!/usr/bin/env bash
# Builds the program, starts the stand-ins (stubs/start.sh) and runs the program under Mono, on an
# Xvfb screen (:99) when no DISPLAY is set. The stand-ins stop when the program ends. Needs root.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/Sysaria.vbproj -nologo -v q
gcc -shared -fPIC -O2 -o /tmp/sysaria-winpath.so stubs/winpath.c -ldl
bash stubs/start.sh
trap 'bash stubs/stop.sh; [ -n "${xvfb:-}" ] && kill $xvfb' EXIT
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x1024x24 & xvfb=$!
  export DISPLAY=:99
  sleep 1
fi
MONO_IOMAP=all LD_PRELOAD=/tmp/sysaria-winpath.so mono src/bin/Debug/net48/Sysaria.exe
