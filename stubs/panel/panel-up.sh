#!/bin/bash
# Starts the panel stand-in in the background on a pseudo-terminal:
#   stubs/panel/panel-up.sh <pty-link> [panel options...]
# Builds Panel.exe and the preload library when their sources are newer, starts
# socat PTY,link=<pty-link> <-> mono Panel.exe [panel options...], writes socat's pid to
# <pty-link>.pid (kill it to stop the stand-in) and its messages to <pty-link>.log, waits for
# the link and prints the path of the preload library that the program's mono process needs in
# LD_PRELOAD to open the pty.
# Panel options: --events N, --live S, --backup, --update, --version V, --state FILE (see Panel.vb).
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
LINK=$1
[ -n "$LINK" ] || { echo "usage: $0 <pty-link> [panel options...]" >&2; exit 2; }
shift
case $LINK in /*) ;; *) LINK=$PWD/$LINK ;; esac

EXE=$HERE/bin/Debug/net48/Panel.exe
LIB=$HERE/bin/ptyioctl.so
if [ ! -f "$EXE" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$EXE")" ]; then
    dotnet build -nologo -v q "$HERE/Panel.vbproj" >&2
    touch "$EXE"
fi
if [ ! -f "$LIB" ] || [ "$HERE/ptyioctl.c" -nt "$LIB" ]; then
    mkdir -p "$HERE/bin"
    cc -shared -fPIC -o "$LIB" "$HERE/ptyioctl.c" -ldl
fi

# A stand-in left on the same link is stopped first (socat removes its link when it ends).
if [ -f "$LINK.pid" ] && grep -qs "link=$LINK," "/proc/$(cat "$LINK.pid")/cmdline"; then
    kill "$(cat "$LINK.pid")"
    sleep 0.2
fi
rm -f "$LINK"
# The panel's command line goes through the environment, quoted for the shell of SYSTEM.
export PANEL_CMD=$(printf '%q ' mono "$EXE" "$@")
socat PTY,link="$LINK",raw,echo=0 SYSTEM:'eval exec $PANEL_CMD' </dev/null >"$LINK.log" 2>&1 &
echo $! > "$LINK.pid"
for i in $(seq 100); do
    [ -e "$LINK" ] && break
    sleep 0.1
done
[ -e "$LINK" ] || { echo "panel-up: $LINK did not appear" >&2; exit 1; }
echo "$LIB"
