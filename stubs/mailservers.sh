#!/usr/bin/env bash
# Stand-in for the user's mail provider: Debian's mpopd (POP3) and msmtpd (SMTP), on 127.0.0.1 only.
# Mail dropped into $MAILDIR/new is served by POP3; each message accepted by SMTP lands as a file in $OUTBOX,
# its envelope recipients first as X-Envelope-To lines.  Run again to restart both.
set -e
base=${MAILHENSHIN2_MAIL:-/tmp/mailhenshin2}
MAILDIR=$base/maildir OUTBOX=$base/outbox
if [ "$1" = deliver ]; then
  shift; f=$OUTBOX/$(date +%s%N).eml
  { for r in "$@"; do echo "X-Envelope-To: $r"; done; cat; } > "$f.tmp" && mv "$f.tmp" "$f"
  exit 0
fi
if ! command -v mpopd > /dev/null || ! command -v msmtpd > /dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mpop msmtp-mta > /dev/null
fi
mkdir -p "$MAILDIR/new" "$MAILDIR/cur" "$MAILDIR/tmp" "$OUTBOX"
pkill -x mpopd || true; pkill -x msmtpd || true
sleep 0.3
setsid mpopd --interface=127.0.0.1 --port=11110 --auth=popuser,'echo poppass' --maildir="$MAILDIR" < /dev/null > /dev/null 2>&1 &
setsid msmtpd --interface=127.0.0.1 --port=2525 --auth=smtpuser,'echo smtppass' \
  --command="bash $(cd "$(dirname "$0")" && pwd)/mailservers.sh deliver" < /dev/null > /dev/null 2>&1 &
sleep 0.5
cat <<END
POP3: server 127.0.0.1, port 11110, ID popuser, password poppass, mailbox $MAILDIR (drop mail into $MAILDIR/new)
SMTP: server 127.0.0.1, port 2525, ID smtpuser, password smtppass, replies land in $OUTBOX
END
