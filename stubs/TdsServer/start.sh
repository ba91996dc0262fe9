#!/usr/bin/env bash
# Starts the SQL Server stand-in (idempotent): the PostgreSQL cluster, the login the tests use
# (user sa, password given below, local only), the databases SOLDAFEN, IXDAZA and APLICACIONES
# with the schemas shipped in 001_Zalvara/db, and tds_server.py on 127.0.0.1:${TDS_PORT:-1433}.
set -euo pipefail
cd "$(dirname "$0")"
db=../../001_Zalvara/db
pass=${TDS_SA_PASSWORD:-sa_stand_in}
cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1" "$2}')
pg_lsclusters -h | awk 'NR==1 {print $4}' | grep -q online || pg_ctlcluster $cluster start
psql_pg() { su postgres -c "psql -q -X -v ON_ERROR_STOP=1 $*"; }
until su postgres -c "psql -X -tAc 'select 1'" >/dev/null 2>&1; do sleep 0.5; done
su postgres -c "psql -X -tAc \"select 1 from pg_roles where rolname='sa'\"" | grep -q 1 ||
  psql_pg "-c \"create role sa login createdb\""
psql_pg "-c \"alter role sa password '$pass'\""
for name in SOLDAFEN IXDAZA APLICACIONES; do
  if ! su postgres -c "psql -X -tAc \"select 1 from pg_database where datname='$name'\"" | grep -q 1; then
    psql_pg "-c 'create database \"$name\" owner sa'"
    PGPASSWORD=$pass psql -q -X -v ON_ERROR_STOP=1 -h 127.0.0.1 -U sa -d "$name" -f "$db/${name,,}.sql"
  fi
done
port=${TDS_PORT:-1433}
if ! (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; then
  nohup /usr/bin/python3 tds_server.py "$port" >/tmp/tds_server.log 2>&1 &
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.1; done
fi
