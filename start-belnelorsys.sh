#!/bin/bash
# Starts the belnelorsys launcher with its arguments.
here="$(cd "$(dirname "$0")" && pwd)"
exe="$here/belnelorsys/bin/Debug/net48/belnelorsys.exe"
[ -f "$exe" ] || dotnet build "$here/belnelor.slnx" -v q >/dev/null || exit 1
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono "$exe" "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec mono "$0" "$@"' "$exe" "$@"
