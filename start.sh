#!/usr/bin/env bash
# Builds and starts the program (FRMCGDIST, or FRMCGDIST_F when given). Starts PostgreSQL and, the
# first time, creates the database sytavan from src/schema.sql with the demo company of tests/data.sql.
set -euo pipefail
cd "$(dirname "$0")"
read -r pgver pgcluster _ < <(pg_lsclusters -h | head -1)
pg_lsclusters -h | grep -q online || pg_ctlcluster "$pgver" "$pgcluster" start
if ! runuser -u postgres -- psql -tAc "SELECT 1 FROM pg_database WHERE datname = 'sytavan'" | grep -q 1; then
  runuser -u postgres -- psql -tAc "SELECT 1 FROM pg_roles WHERE rolname = 'sytavan'" | grep -q 1 ||
    runuser -u postgres -- psql -qc "CREATE ROLE sytavan LOGIN CREATEDB PASSWORD 'sytavan'"
  runuser -u postgres -- createdb -O sytavan sytavan
  cat src/schema.sql tests/data.sql | PGPASSWORD=sytavan psql -q -h localhost -U sytavan -d sytavan
fi
dotnet build src -v q -nologo
mono src/bin/Debug/net48/SytaVan.exe "$@"
