#!/usr/bin/env bash
# Builds and starts MailHenshin2 (bash run.sh), or builds it and runs its tests (bash run.sh test), under Mono,
# beside the stand-in mail servers of stubs/mailservers.sh. Installs what is missing from Debian's packages
# and, where no display is set, starts Xvfb on the first free display for as long as it runs.
set -e
cd "$(dirname "$0")"
missing=""
for p in mono-devel libmono-i18n4.0-all fonts-ipafont-gothic xvfb; do dpkg -s $p > /dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $missing > /dev/null
fi
if [ -z "$DISPLAY" ]; then
  # Xvfb writes the number of the display it took once it is ready; a display left behind is passed over
  exec 3< <(exec Xvfb -displayfd 1 -screen 0 1024x768x24 2> /dev/null < /dev/null)
  xvfb=$!; trap 'kill $xvfb' EXIT
  read -r n <&3; export DISPLAY=:$n; echo "Xvfb on DISPLAY=:$n"
fi
bash stubs/mailservers.sh
if [ "$1" = test ]; then
  dotnet test tests; exit
fi
dotnet build src -nologo -v q
mono src/bin/Debug/net48/MailHenshin2.exe
