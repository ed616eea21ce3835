#!/bin/bash
# Configuration of the local stand-in mail servers for DallaNix: stops the Dovecot and the relay that
# start.sh RUNDIR started, and waits until they have gone. Usage: stop.sh RUNDIR (default /tmp/dallanix-mail).
RUNDIR=${1:-/tmp/dallanix-mail}
doveadm -c "$RUNDIR/dovecot.conf" stop
kill "$(cat "$RUNDIR/relay.pid")"
n=0
while { [ -e "$RUNDIR/run/master.pid" ] || kill -0 "$(cat "$RUNDIR/relay.pid")"; } 2>/dev/null && [ $n -lt 100 ]; do
  n=$((n + 1)); sleep 0.1
done
rm -f "$RUNDIR/relay.pid"
