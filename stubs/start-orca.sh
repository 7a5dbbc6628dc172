#!/bin/sh
# Stand-in for the ORCA server: starts Debian's PostgreSQL 15 on 127.0.0.1:5432, creates the role
# and database that frmORCASetting2's defaults name (user orca, password orca, database orca) and
# loads orca.sql into it, replacing what was there.
set -e
cd "$(dirname "$0")"
service postgresql start
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
DROP DATABASE IF EXISTS orca WITH (FORCE);
DROP ROLE IF EXISTS orca;
CREATE ROLE orca LOGIN PASSWORD 'orca';
CREATE DATABASE orca OWNER orca ENCODING 'UTF8' TEMPLATE template0;
SQL
PGPASSWORD=orca psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d orca -f orca.sql
