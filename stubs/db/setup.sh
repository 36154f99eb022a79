#!/usr/bin/env bash
# Stand-in database: starts the local PostgreSQL if it is not running, creates role and database
# mt1502 (the settings file src/INI/CommDB.xml points at them on 127.0.0.1) and loads schema.sql
# and seed.sql into an empty database.
set -e
here=$(cd "$(dirname "$0")" && pwd)
if ! pg_isready -q -h 127.0.0.1; then
    if [ "$(id -u)" = 0 ]; then service postgresql start >/dev/null; else sudo service postgresql start >/dev/null; fi
    for i in $(seq 30); do pg_isready -q -h 127.0.0.1 && break; sleep 1; done
fi
as_pg() { if [ "$(id -u)" = 0 ]; then su postgres -c "$1"; else sudo -u postgres sh -c "$1"; fi; }
as_pg "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname='mt1502'\"" | grep -q 1 ||
    as_pg "psql -qc \"CREATE ROLE mt1502 LOGIN PASSWORD 'mt1502'\""
as_pg "psql -tAc \"SELECT 1 FROM pg_database WHERE datname='mt1502'\"" | grep -q 1 ||
    as_pg "createdb -O mt1502 mt1502"
export PGPASSWORD=mt1502
if [ -z "$(psql -h 127.0.0.1 -U mt1502 -d mt1502 -tAc "SELECT to_regclass('m_msg')")" ]; then
    psql -h 127.0.0.1 -U mt1502 -d mt1502 -q -v ON_ERROR_STOP=1 -f "$here/schema.sql" -f "$here/seed.sql"
fi
