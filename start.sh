#!/bin/bash
# Starts belnelor with its arguments, on the display, or under Xvfb (with a small window manager) when there is none.
here="$(cd "$(dirname "$0")" && pwd)"
exe="$here/belnelor/bin/Debug/net48/belnelor.exe"
[ -f "$exe" ] || { bash "$here/stubs/win32/build.sh" && dotnet build "$here/belnelor.slnx" -v q >/dev/null; } || exit 1
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono "$exe" "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec mono "$0" "$@"' "$exe" "$@"
