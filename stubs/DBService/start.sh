#!/bin/bash
# Stand-in for the DBService web service: starts its PostgreSQL store (data directory
# ALLANIA_PGDATA, default /tmp/allania-pgdata, on 127.0.0.1 port ALLANIA_PGPORT, default 5433),
# creates and seeds the catalogs when absent, then builds and starts the service in the background
# on http://127.0.0.1:8085/DBService.asmx and waits until it answers.
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
PGBIN="${PGBIN:-$(ls -d /usr/lib/postgresql/*/bin 2>/dev/null | sort -V | tail -1)}"
export ALLANIA_PGDATA="${ALLANIA_PGDATA:-/tmp/allania-pgdata}"
export ALLANIA_PGPORT="${ALLANIA_PGPORT:-5433}"
export ALLANIA_PGHOST=127.0.0.1
export ALLANIA_PGUSER=allania
URL="${ALLANIA_DBSERVICE_PREFIX:-http://127.0.0.1:8085/}"
PIDFILE="$ALLANIA_PGDATA.dbservice.pid"
LOGFILE="$ALLANIA_PGDATA.dbservice.log"

if [ ! -x "$PGBIN/pg_ctl" ]; then
    if [ "$(id -u)" = 0 ]; then
        apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q postgresql >/dev/null
        PGBIN="$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)"
    else
        echo "PostgreSQL is not installed (apt-get install postgresql)" >&2; exit 1
    fi
fi

# PostgreSQL refuses to run as root: run its programs as the postgres user then.
pgrun() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

if [ ! -s "$ALLANIA_PGDATA/PG_VERSION" ]; then
    mkdir -p "$ALLANIA_PGDATA"
    [ "$(id -u)" = 0 ] && chown postgres: "$ALLANIA_PGDATA"
    chmod 700 "$ALLANIA_PGDATA"
    pgrun "$PGBIN/initdb" -D "$ALLANIA_PGDATA" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 >/dev/null
fi

if ! pgrun "$PGBIN/pg_ctl" -D "$ALLANIA_PGDATA" status >/dev/null 2>&1; then
    pgrun "$PGBIN/pg_ctl" -D "$ALLANIA_PGDATA" -l "$ALLANIA_PGDATA/postgres.log" -w \
        -o "-p $ALLANIA_PGPORT -c listen_addresses=127.0.0.1 -k $ALLANIA_PGDATA" start >/dev/null
fi

export PGOPTIONS="-c client_min_messages=warning"
PSQL=("$PGBIN/psql" -X -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -p "$ALLANIA_PGPORT")
if [ "$("${PSQL[@]}" -U postgres -d postgres -tAc "select 1 from pg_roles where rolname='allania'")" != 1 ]; then
    "${PSQL[@]}" -U postgres -d postgres -c "create role allania login password 'allania'"
fi
# When the schema or seed files have changed since the catalogs were made, they are made again
# (and a running service is stopped, so that it starts on them afresh).
SUM="$(cat "$HERE"/sql/*.sql | sha1sum | cut -d' ' -f1)"
if [ -f "$ALLANIA_PGDATA.schema" ] && [ "$(cat "$ALLANIA_PGDATA.schema")" != "$SUM" ]; then
    [ -f "$PIDFILE" ] && kill "$(cat "$PIDFILE")" 2>/dev/null && sleep 1
    rm -f "$PIDFILE"
    for db in allaniamas allaniaac allaniainv; do
        "${PSQL[@]}" -U postgres -d postgres -c "drop database if exists $db with (force)"
    done
fi
# catalog, schema file, seed file
for entry in "allaniamas master.sql master-seed.sql" "allaniaac accounts.sql accounts-seed.sql" "allaniainv inventory.sql -"; do
    set -- $entry
    if [ "$("${PSQL[@]}" -U postgres -d postgres -tAc "select 1 from pg_database where datname='$1'")" != 1 ]; then
        "${PSQL[@]}" -U postgres -d postgres -c "create database $1 owner allania"
        "${PSQL[@]}" -U postgres -d "$1" -c "create extension if not exists citext"
        "${PSQL[@]}" -U allania -d "$1" -f "$HERE/sql/$2"
        # the tables of each module's screens: sql/<catalog schema>.<module>.sql
        for extra in "$HERE/sql/${2%.sql}".*.sql; do
            [ -e "$extra" ] && "${PSQL[@]}" -U allania -d "$1" -f "$extra"
        done
        [ "$3" != - ] && "${PSQL[@]}" -U allania -d "$1" -f "$HERE/sql/$3"
    fi
done
echo "$SUM" >"$ALLANIA_PGDATA.schema"

# The service: build, then start in the background unless it already answers.
if ! curl -s -o /dev/null "${URL}DBService.asmx"; then
    dotnet build "$HERE/DBService.vbproj" -c Release -v q -nologo -clp:NoSummary -o "$HERE/bin/out" >/dev/null
    # OPENSSL_CONF: the mail stand-in (stubs/Mail) accepts the TLS 1.0 that the program's Mono client offers.
    OPENSSL_CONF="$HERE/../Mail/openssl.cnf" nohup dotnet "$HERE/bin/out/DBService.dll" "$URL" >"$LOGFILE" 2>&1 &
    echo $! >"$PIDFILE"
    for i in $(seq 1 60); do
        curl -s -o /dev/null "${URL}DBService.asmx" && break
        sleep 0.5
    done
    curl -s -o /dev/null "${URL}DBService.asmx" || { echo "DBService stand-in did not start; see $LOGFILE" >&2; exit 1; }
fi
echo "DBService stand-in answers at ${URL}DBService.asmx (PostgreSQL on 127.0.0.1:$ALLANIA_PGPORT, data in $ALLANIA_PGDATA)"
