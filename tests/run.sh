#!/usr/bin/env bash
# Builds the program and runs the tests under Xvfb. Starts PostgreSQL and creates the role the
# tests use (sytavan/sytavan, allowed to create their databases) when missing. Run as root.
set -euo pipefail
cd "$(dirname "$0")/.."
read -r pgver pgcluster _ < <(pg_lsclusters -h | head -1)
pg_lsclusters -h | grep -q online || pg_ctlcluster "$pgver" "$pgcluster" start
runuser -u postgres -- psql -tAc "SELECT 1 FROM pg_roles WHERE rolname = 'sytavan'" | grep -q 1 ||
  runuser -u postgres -- psql -qc "CREATE ROLE sytavan LOGIN CREATEDB PASSWORD 'sytavan'"
runuser -u postgres -- psql -qc "GRANT pg_signal_backend TO sytavan"
xvfb-run -a dotnet test tests "$@"
