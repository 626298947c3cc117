#!/usr/bin/env bash
# Stops the stand-ins that stubs/start.sh started, by their process ids.
root=${SYSARIA_STUBS:-/tmp/sysaria-stubs}
[ -f "$root/pids" ] && kill $(cat "$root/pids") 2>/dev/null
rm -f "$root/pids"
