#!/bin/bash
# Installs what the build, the tests and the runs need (Debian packages).
set -e
pkgs="mono-complete xvfb xauth openbox espeak-ng lame libmp3lame-dev alsa-utils xdotool imagemagick sox gcc libx11-dev libxfixes-dev"
missing=""
for p in $pkgs; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
