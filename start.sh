#!/usr/bin/env bash
# Starts the procedure scheduling page in its host: installs what is missing, starts PostgreSQL and loads
# db/schema.sql and db/seed.sql, installs the client libraries (npm), builds the site (src/) and the sign-in
# stand-in (stubs/), then runs fastcgi-mono-server4 behind nginx on 127.0.0.1:8080. Run it again to restart with a fresh seed.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
mkdir -p .run

missing=""
command -v mono >/dev/null || missing="$missing mono-complete"
command -v fastcgi-mono-server4 >/dev/null || missing="$missing mono-fastcgi-server4"
command -v nginx >/dev/null || missing="$missing nginx"
command -v pg_ctlcluster >/dev/null || missing="$missing postgresql"
command -v npm >/dev/null || missing="$missing npm"
command -v curl >/dev/null || missing="$missing curl"
if [ -n "$missing" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
fi

# PostgreSQL: the database and user that src/web.config names, with a fresh schema and seed.
cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1" "$2}')
pg_ctlcluster $cluster start >/dev/null 2>&1 || true
su postgres -c "psql -q -tc \"SELECT 1 FROM pg_roles WHERE rolname = 'nurse'\"" | grep -q 1 ||
    su postgres -c "psql -q -c \"CREATE ROLE nurse LOGIN PASSWORD 'nurse'\""
su postgres -c "psql -q -tc \"SELECT 1 FROM pg_database WHERE datname = 'nursing'\"" | grep -q 1 ||
    su postgres -c "createdb -O nurse nursing"
for sql in db/schema.sql db/seed.sql; do
    PGPASSWORD=nurse psql -h 127.0.0.1 -U nurse -d nursing -q -v ON_ERROR_STOP=1 -o /dev/null -c "SET client_min_messages = warning" -f "$sql"
done

npm install --no-audit --no-fund --loglevel=error
dotnet build src/App.vbproj -nologo -v q
dotnet build stubs/SignIn.vbproj -nologo -v q

# The host: fastcgi-mono-server4 runs the site, nginx passes every request to it.
# (A site started from any checkout is stopped first: it holds the same ports.)
pkill -f 'fastcgi-mono-server4.exe .*--socket=tcp:127.0.0.1:9000' || true
pkill -f 'nginx: master process .*host/nginx.conf' || true
sleep 1
nohup fastcgi-mono-server4 --applications=/:"$root/src" --socket=tcp:127.0.0.1:9000 > .run/fastcgi.log 2>&1 &
nginx -p "$root/" -c host/nginx.conf -e .run/nginx-error.log

page="http://127.0.0.1:8080/NS/ProcedureScheduling.aspx?IpNo=IP0001&DoCode=DR001&Pt_No=PT0001"
for _ in $(seq 60); do
    curl -s -o /dev/null "$page" && break
    sleep 1
done
echo "Open $page (sign in through the stand-in: user N001, hospital H01, outlet OU01)"
