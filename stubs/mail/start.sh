#!/bin/bash
# Configuration of the local stand-in mail servers for DallaNix: starts Dovecot (dovecot.conf beside this file)
# and, as its SMTP relay on 127.0.0.1:10024, aiosmtpd writing everything into the catch-all box. Run as root.
# Usage: start.sh RUNDIR (default /tmp/dallanix-mail). Needs Debian's dovecot-imapd dovecot-submissiond python3-aiosmtpd.
#   IMAP 127.0.0.1:10143 and SMTP submission 127.0.0.1:10587, plain text with AUTH; users (password "secret"):
#   pec@test.local (PEC box), mail@test.local (ordinary mail), sdi@test.local (gets every message sent, to any address).
# Existing mailboxes in RUNDIR are kept; remove RUNDIR first for empty ones.
# A test puts a message into a mailbox with:
#   doveadm -c RUNDIR/dovecot.conf save -u pec@test.local -m INBOX < file.eml
# and reads one with e.g. doveadm -c RUNDIR/dovecot.conf fetch -u sdi@test.local text mailbox INBOX all
# Stop with stop.sh RUNDIR.
set -e
RUNDIR=${1:-/tmp/dallanix-mail}
# Servers already on these ports (another run's) would get this run's mail: stop here.
for port in 10024 10143 10587; do
  if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then echo "port $port already in use" >&2; exit 1; fi
done
mkdir -p "$RUNDIR"
chmod 755 "$RUNDIR"
: > "$RUNDIR/users"
for u in pec mail sdi; do
  mkdir -p "$RUNDIR/mail/$u@test.local/Maildir/"{cur,new,tmp}
  echo "$u@test.local:{PLAIN}secret:65534:65534::$RUNDIR/mail/$u@test.local" >> "$RUNDIR/users"
done
chown -R 65534:65534 "$RUNDIR/mail"
sed "s|@RUNDIR@|$RUNDIR|g" "$(dirname "$0")/dovecot.conf" > "$RUNDIR/dovecot.conf"
# aiosmtpd drops to user nobody (65534, the mailboxes' owner) by itself
setsid /usr/bin/python3 -m aiosmtpd -l 127.0.0.1:10024 -c aiosmtpd.handlers.Mailbox \
  "$RUNDIR/mail/sdi@test.local/Maildir" > "$RUNDIR/relay.log" 2>&1 < /dev/null &
echo $! > "$RUNDIR/relay.pid"
dovecot -c "$RUNDIR/dovecot.conf"
for port in 10024 10143 10587; do
  n=0
  until (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; do
    n=$((n + 1)); [ $n -lt 100 ] || { echo "port $port not answering" >&2; exit 1; }
    sleep 0.1
  done
done
