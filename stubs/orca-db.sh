#!/usr/bin/env bash
# Stand-in ORCA database: installs PostgreSQL from Debian if missing, starts it, creates the role and
# database orca (password orca) and loads stubs/orca.sql. Running it twice is harmless.
set -e
here=$(cd "$(dirname "$0")" && pwd)
if ! command -v pg_lsclusters >/dev/null; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq postgresql >/dev/null
fi
read -r ver cluster _ <<<"$(pg_lsclusters -h | head -n 1)"
pg_ctlcluster "$ver" "$cluster" start 2>/dev/null || true
for i in $(seq 30); do su postgres -c "psql -qc 'SELECT 1'" >/dev/null 2>&1 && break; sleep 1; done
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_roles WHERE rolname='orca'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE orca LOGIN PASSWORD 'orca'\""
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_database WHERE datname='orca'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE DATABASE orca OWNER orca ENCODING 'UTF8' TEMPLATE template0\""
PGOPTIONS=--client-min-messages=warning PGPASSWORD=orca psql -q -h 127.0.0.1 -U orca -d orca -v ON_ERROR_STOP=1 -f "$here/orca.sql"
