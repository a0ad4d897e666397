#!/usr/bin/env bash
# Stand-in for the ERP's SQL Server: starts the local PostgreSQL server, and on first use makes
# the login and database erp (password erp) and loads the T-SQL functions and the schema.
# Reached through unixODBC: Driver={PostgreSQL Unicode};Server=localhost;Database=erp;...
set -e
here=$(cd "$(dirname "$0")" && pwd)
v=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_lsclusters -h | grep -q "^$v main" || pg_createcluster "$v" main
pg_ctlcluster "$v" main status >/dev/null || pg_ctlcluster "$v" main start
psql_pg() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA "$@"; }
if [ -z "$(psql_pg -c "select 1 from pg_database where datname='erp'")" ]; then
  psql_pg -c "create role erp login password 'erp'" 2>/dev/null || true
  psql_pg -c "create database erp owner erp"
  cat "$here/tsql-functions.sql" "$here/../src/schema.sql" | PGPASSWORD=erp psql -v ON_ERROR_STOP=1 -q -h localhost -U erp erp
fi
