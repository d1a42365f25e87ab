#!/usr/bin/env bash
# Installs and starts PostgreSQL with its ODBC driver, loads the schema and the test rows into enadb2000, then runs the tests.
set -e
cd "$(dirname "$0")"
dpkg -s postgresql unixodbc odbc-postgresql >/dev/null 2>&1 || { apt-get update && apt-get install -y postgresql unixodbc odbc-postgresql; }
service postgresql start
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
select 'create role sa login password ''sa''' where not exists (select from pg_roles where rolname = 'sa') \gexec
drop database if exists enadb2000;
create database enadb2000 owner sa;
SQL
PGPASSWORD=sa psql -q -v ON_ERROR_STOP=1 -h localhost -U sa -d enadb2000 -f src/schema.sql -f tests/data.sql
dotnet test tests
