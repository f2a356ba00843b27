#!/bin/bash
# Starts CyraTix on this machine with the stand-ins of stubs/ (see stubs/panel/Panel.vb):
#   ./start.sh [-- panel options...]      e.g. ./start.sh -- --events 50
# Builds the program (and its WMI stand-in) when a source is newer than CyraTix.exe, starts the
# panel stand-in on the pseudo-terminal /tmp/ttyPANEL (stubs/panel/panel-up.sh), points
# WMI at it, runs the program under $DISPLAY (or xvfb-run when $DISPLAY is empty) and stops the
# panel stand-in when the program exits.
# Panel options: --events N, --live S, --backup, --update, --version V, --state FILE.
set -e
ROOT=$(cd "$(dirname "$0")" && pwd)
if [ $# -gt 0 ]; then
    [ "$1" = "--" ] || { echo "usage: $0 [-- panel options...]" >&2; exit 2; }
    shift
fi

EXE=$ROOT/src/bin/Debug/net48/CyraTix.exe
if [ ! -f "$EXE" ] || [ -n "$(find "$ROOT/src" "$ROOT/stubs/System.Management" \( -name bin -o -name obj \) -prune -o -type f -newer "$EXE" -print)" ]; then
    dotnet build -nologo -v q "$ROOT/src/CyraTix.vbproj"
    touch "$EXE"
fi

LINK=/tmp/ttyPANEL
PRELOAD=$("$ROOT/stubs/panel/panel-up.sh" "$LINK" "$@")
trap 'kill $(cat "$LINK.pid") 2>/dev/null; rm -f "$LINK.pid"' EXIT
export LD_PRELOAD=$PRELOAD
export WMI_SERIAL_PORTS="$LINK=USB\\VID_26BC&PID_000F\\0001"
export MONO_IOMAP=all

if [ -n "$DISPLAY" ]; then
    mono "$EXE"
else
    xvfb-run -a -s "-screen 0 1600x1000x24 -noreset" mono "$EXE"
fi
