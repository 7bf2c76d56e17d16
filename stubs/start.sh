#!/usr/bin/env bash
# Start script for the stand-ins: puts the controller stand-in on a PTY named after the saved
# controller port (COM2 at first) in the program's folder, starts the built program there, under
# xvfb-run when there is no display, and ends what it started when the program exits.
set -u
root="$(cd "$(dirname "$0")/.." && pwd)"
out="$root/src/bin/Release/net48"
cd "$out" || { echo "build first: bash .ci/run" >&2; exit 1; }
export MONO_IOMAP=all
# A PTY has no modem lines; the preloaded shim lets SerialPort.Open set them there.
export LD_PRELOAD="$root/stubs/Controller/bin/Release/net48/libptysignals.so"
port=$(sqlite3 cfg.mdb "select portname from Controls" | head -n 1)
LD_PRELOAD= socat PTY,link="$port",raw,echo=0 EXEC:"mono $root/stubs/Controller/bin/Release/net48/Controller.exe" &
controller=$!
if [ -n "${DISPLAY:-}" ]; then
    mono IXRANOR.exe
else
    xvfb-run -a -s "-screen 0 1280x800x24" mono IXRANOR.exe
fi
kill "$controller" 2>/dev/null
