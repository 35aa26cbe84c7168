#!/usr/bin/env bash
# Starts the site on this machine, all on 127.0.0.1: PostgreSQL with the lab database (schema and sample data
# loaded when it is new), the build, fastcgi-mono-server4 on the site in src/, and nginx in front of it.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
mkdir -p run/tmp

cluster=$(pg_lsclusters -h | head -n 1 | awk '{print $1" "$2}')
pg_ctlcluster $cluster start 2>/dev/null || true
as_postgres() { su postgres -c "psql -v ON_ERROR_STOP=1 -qtAc \"$1\""; }
[ "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'labresult'")" = 1 ] ||
    as_postgres "CREATE ROLE labresult LOGIN PASSWORD 'labresult'"
if [ "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'labresult'")" != 1 ]; then
    as_postgres "CREATE DATABASE labresult OWNER labresult"
    PGPASSWORD=labresult psql -h 127.0.0.1 -U labresult -d labresult -v ON_ERROR_STOP=1 -q -f db/schema.sql -f db/sample.sql
fi

dotnet build src/App.vbproj -nologo -v q | grep -E "error|Build succeeded"

for name in fastcgi nginx; do
    [ -f run/$name.pid ] && kill "$(cat run/$name.pid)" 2>/dev/null || true
done
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 > run/fastcgi.log 2>&1 &
echo $! > run/fastcgi.pid
nginx -p "$root/run" -c "$root/conf/nginx.conf"
for _ in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/SignIn.aspx && break
    sleep 1
done
echo "Open http://127.0.0.1:8080/LabResult/CultureAndSensitivityResultEntry.aspx?BmcSlno=1001&bmcCnt=1&PdCode=CSU (sign in as U1)"
