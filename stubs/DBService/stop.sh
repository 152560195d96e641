#!/bin/bash
# Stand-in for the DBService web service: stops the service that start.sh started and its
# PostgreSQL store.
HERE="$(cd "$(dirname "$0")" && pwd)"
PGBIN="${PGBIN:-$(ls -d /usr/lib/postgresql/*/bin 2>/dev/null | sort -V | tail -1)}"
ALLANIA_PGDATA="${ALLANIA_PGDATA:-/tmp/allania-pgdata}"
PIDFILE="$ALLANIA_PGDATA.dbservice.pid"
if [ -f "$PIDFILE" ]; then
    kill "$(cat "$PIDFILE")" 2>/dev/null
    rm -f "$PIDFILE"
fi
if [ -s "$ALLANIA_PGDATA/PG_VERSION" ]; then
    if [ "$(id -u)" = 0 ]; then
        runuser -u postgres -- "$PGBIN/pg_ctl" -D "$ALLANIA_PGDATA" -m fast -w stop >/dev/null 2>&1
    else
        "$PGBIN/pg_ctl" -D "$ALLANIA_PGDATA" -m fast -w stop >/dev/null 2>&1
    fi
fi
exit 0
