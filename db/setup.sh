#!/bin/bash
# Creates the role brirato and the databases OfficeSys_v1, OfficeSysImage and Master on the local
# PostgreSQL 15, loads the SQL Server stand-in (stubs/sqlserver/tsql.sql) into each, then
# db/schema.sql into OfficeSys_v1 and db/schema_image.sql into OfficeSysImage.
# Run as root (or postgres). Running it again does no harm: when those SQL files are unchanged
# since the last load it leaves the databases as they are; when they changed it makes the three
# databases afresh from them. With --fresh it makes them afresh in any case (test.sh does, so
# every test run starts from the schema's rows alone).
set -euo pipefail
cd "$(dirname "$0")/.."
ROOT="$PWD"

as_postgres() {
  if [ "$(id -un)" = postgres ]; then "$@"; else su postgres -c "$(printf '%q ' "$@")"; fi
}

if ! pg_lsclusters -h 2>/dev/null | awk '$1==15 && $2=="main" {print $4}' | grep -q online; then
  pg_ctlcluster 15 main start
fi

exec 9>/tmp/brirato-db-setup.lock
flock 9

files=(stubs/sqlserver/tsql.sql)
[ -f db/schema.sql ] && files+=(db/schema.sql)
[ -f db/schema_image.sql ] && files+=(db/schema_image.sql)
stamp="setup $(cat "${files[@]}" | sha1sum | cut -c1-40)"

psql_q() { as_postgres psql -X -q -v ON_ERROR_STOP=1 -At "$@"; }

psql_q -d postgres -c "DO \$\$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = 'brirato') THEN
    CREATE ROLE brirato LOGIN PASSWORD 'brirato' CREATEDB;
  ELSE
    ALTER ROLE brirato LOGIN PASSWORD 'brirato' CREATEDB;
  END IF;
END \$\$;"

current=$(psql_q -d postgres -c "SELECT shobj_description(oid, 'pg_database') FROM pg_database WHERE datname = 'OfficeSys_v1'")
all_there=$(psql_q -d postgres -c "SELECT count(*) FROM pg_database WHERE datname IN ('OfficeSys_v1', 'OfficeSysImage', 'Master')")
if [ "${1:-}" != --fresh ] && [ "$current" = "$stamp" ] && [ "$all_there" = 3 ]; then
  exit 0
fi

# Loaded as brirato, so that the program's role owns every object (a restore replaces them).
load() {
  PGPASSWORD=brirato psql -X -q -v ON_ERROR_STOP=1 -h localhost -U brirato -d "$1" -f "$2" >/dev/null
}

for db in OfficeSys_v1 OfficeSysImage Master; do
  psql_q -d postgres -c "SET client_min_messages = warning" -c "DROP DATABASE IF EXISTS \"$db\" WITH (FORCE)"
  psql_q -d postgres -c "CREATE DATABASE \"$db\" OWNER brirato"
  load "$db" "$ROOT/stubs/sqlserver/tsql.sql"
done
[ -f db/schema.sql ] && load OfficeSys_v1 "$ROOT/db/schema.sql"
[ -f db/schema_image.sql ] && load OfficeSysImage "$ROOT/db/schema_image.sql"
psql_q -d postgres -c "COMMENT ON DATABASE \"OfficeSys_v1\" IS '$stamp'"
