#!/usr/bin/env bash
# Starts PostgreSQL, creates the role sytavan (password sytavan) and the database named by the first
# argument (default sytavan) when missing, and applies the SQL of the host tables and of the module.
set -euo pipefail
here=$(cd "$(dirname "$0")/.." && pwd)
db=${1:-sytavan}
ver=$(ls /etc/postgresql 2>/dev/null | sort -n | tail -n 1)
pg_ctlcluster "$ver" main start 2>/dev/null || true
for i in $(seq 1 30); do su postgres -c "pg_isready -q" && break; sleep 1; done
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = 'sytavan') THEN
    CREATE ROLE sytavan LOGIN PASSWORD 'sytavan';
  END IF;
END $$;
SQL
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = '$db'\"" | grep -q 1; then
  su postgres -c "createdb -O sytavan $db"
fi
for f in "$here"/stubs/Host/sql/*.sql "$here"/src/*.sql; do
  [ -f "$f" ] || continue
  PGPASSWORD=sytavan psql -q -v ON_ERROR_STOP=1 -h localhost -U sytavan -d "$db" -f "$f"
done
