#!/usr/bin/env bash
# Builds and starts MailHenshin2 (bash run.sh), or builds it and runs its tests (bash run.sh test), under Mono,
# beside the stand-in mail servers of stubs/mailservers.sh. Installs what is missing from Debian's packages
# and, where no display is set, starts Xvfb on :99.
set -e
cd "$(dirname "$0")"
missing=""
for p in mono-devel libmono-i18n4.0-all fonts-ipafont-gothic xvfb; do dpkg -s $p > /dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $missing > /dev/null
fi
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:99
  [ -e /tmp/.X11-unix/X99 ] || { setsid Xvfb :99 -screen 0 1024x768x24 > /dev/null 2>&1 < /dev/null & sleep 2; }
fi
bash stubs/mailservers.sh
if [ "$1" = test ]; then
  exec dotnet test tests
fi
dotnet build src -nologo -v q
exec mono src/bin/Debug/net48/MailHenshin2.exe
