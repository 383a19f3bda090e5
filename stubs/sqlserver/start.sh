#!/usr/bin/env bash
# Stand-in for the site's SQL Server: starts the local PostgreSQL cluster, lets role sa in from
# loopback without a password check, and creates role sa and database AlviRex, loading
# AlviRex.sql when it creates the database. Safe to run again.
set -e
here=$(cd "$(dirname "$0")" && pwd)
read -r version cluster _ < <(pg_lsclusters -h | head -n 1)
hba=/etc/postgresql/$version/$cluster/pg_hba.conf
if ! grep -q "^host all sa 127.0.0.1/32 trust" "$hba"; then
  sed -i '1i host all sa 127.0.0.1/32 trust\nhost all sa ::1/128 trust' "$hba"
fi
pg_ctlcluster "$version" "$cluster" start 2>/dev/null || pg_ctlcluster "$version" "$cluster" reload
as_postgres() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA "$@"; }
[ "$(as_postgres -c "SELECT 1 FROM pg_roles WHERE rolname = 'sa'")" = 1 ] || as_postgres -c "CREATE ROLE sa LOGIN"
if [ "$(as_postgres -c "SELECT 1 FROM pg_database WHERE datname = 'AlviRex'")" != 1 ]; then
  as_postgres -c 'CREATE DATABASE "AlviRex" OWNER sa'
  psql -v ON_ERROR_STOP=1 -q -h 127.0.0.1 -U sa -d AlviRex -f "$here/AlviRex.sql"
fi
