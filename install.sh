#!/bin/bash
# Installs where missing what the tester runs with: Mono, Xvfb with xauth (for xvfb-run), and the
# Japanese font that stubs/fonts.conf points the form's fonts at. start.sh and test.sh call it.
set -e
missing=""
for p in mono-complete xvfb xauth fonts-ipafont-gothic; do
  dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
