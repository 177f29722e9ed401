#!/usr/bin/env bash
# Builds the WelleDor database on this machine's PostgreSQL: the role, the database (WELLEDOR_DB,
# default welledor), then every db/*.sql in name order. An existing database is kept, unless
# --fresh is given.
set -euo pipefail
db=${WELLEDOR_DB:-welledor}
cd "$(dirname "$0")"
if [ "${1:-}" != "--fresh" ] && su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = '$db'\"" | grep -q 1; then
  exit 0
fi
su postgres -c "psql -v ON_ERROR_STOP=1 -q -o /dev/null" <<SQL
SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = '$db';
DROP DATABASE IF EXISTS "$db";
DO \$\$ BEGIN
  IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'welledor') THEN
    CREATE ROLE welledor LOGIN PASSWORD 'welledor';
  END IF;
END \$\$;
ALTER ROLE welledor SET search_path = dbo, public;
CREATE DATABASE "$db" OWNER welledor ENCODING 'UTF8' LC_COLLATE 'C.UTF-8' LC_CTYPE 'C.UTF-8' TEMPLATE template0;
ALTER DATABASE "$db" SET DateStyle = 'ISO, MDY';
SQL
for f in *.sql; do
  PGPASSWORD=welledor psql -h localhost -U welledor -d "$db" -v ON_ERROR_STOP=1 -q -f "$f"
done
