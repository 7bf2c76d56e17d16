#!/usr/bin/env bash
# Start script for the stand-ins: starts the built program in its own folder, under xvfb-run when
# there is no display, and ends what it started when the program exits.
set -u
out="$(cd "$(dirname "$0")/.." && pwd)/src/bin/Release/net48"
cd "$out" || { echo "build first: bash .ci/run" >&2; exit 1; }
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
    mono IXRANOR.exe
else
    xvfb-run -a -s "-screen 0 1280x800x24" mono IXRANOR.exe
fi
