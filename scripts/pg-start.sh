#!/bin/bash
# Starts a throw-away PostgreSQL cluster on 127.0.0.1:5432 (trust auth, user postgres) for the SqlServer stand-in.
PGBIN=/usr/lib/postgresql/15/bin
PGDATA=${PGDATA:-/tmp/telvaren-pg}
if ! su postgres -s /bin/sh -c "$PGBIN/pg_ctl -D $PGDATA status" >/dev/null 2>&1; then
  if [ ! -f "$PGDATA/PG_VERSION" ]; then
    mkdir -p "$PGDATA" && chown postgres "$PGDATA"
    su postgres -s /bin/sh -c "$PGBIN/initdb -D $PGDATA -A trust -U postgres" >/dev/null
  fi
  su postgres -s /bin/sh -c "$PGBIN/pg_ctl -D $PGDATA -l $PGDATA/log -o '-c listen_addresses=127.0.0.1 -p 5432 -k /tmp' -w start" >/dev/null
fi
