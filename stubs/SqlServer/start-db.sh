#!/bin/sh
# Starts the SQL Server stand-in: Debian's PostgreSQL 15 (cluster 15/main, made if missing) on
# 127.0.0.1:5432, and loads the T-SQL layer tsql.sql into template1 (so every database made later has
# it, also one the program makes with CREATE DATABASE) and into every database already there.
# A login with Integrated Security / Trusted_Connection comes in as the role $PGUSER (default postgres),
# which is trusted on 127.0.0.1 only; a login with User ID and pwd needs that role and its password.
set -e
cd "$(dirname "$0")"
conf=/etc/postgresql/15/main
[ -d "$conf" ] || pg_createcluster --encoding UTF8 --locale C.UTF-8 15 main
grep -q '^host all postgres 127.0.0.1/32 trust' "$conf/pg_hba.conf" ||
  sed -i '1i host all postgres 127.0.0.1/32 trust' "$conf/pg_hba.conf"
if pg_ctlcluster 15 main status >/dev/null 2>&1; then pg_ctlcluster 15 main reload; else pg_ctlcluster 15 main start; fi
psql="env PGOPTIONS=--client-min-messages=warning psql -X -q -h 127.0.0.1 -p 5432 -U postgres -v ON_ERROR_STOP=1"
$psql -d postgres -c "ALTER SYSTEM SET datestyle = 'ISO, MDY'" \
  -c "ALTER SYSTEM SET search_path = dbo, public, pg_catalog" -c "ALTER SYSTEM SET max_connections = 400" \
  -c "SELECT pg_reload_conf()" >/dev/null
# max_connections takes a restart: each test session logs in on a database of its own and keeps its connections
[ "$($psql -d postgres -Atc "SHOW max_connections")" = 400 ] ||
  pg_ctlcluster 15 main restart
for db in $($psql -d postgres -Atc "SELECT datname FROM pg_database WHERE datallowconn"); do
  $psql -d "$db" -f tsql.sql >/dev/null
done
echo "PostgreSQL 15 is up on 127.0.0.1:5432 with the T-SQL layer"
