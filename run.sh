#!/usr/bin/env bash
# Start command: builds the site, makes sure PostgreSQL, the project's role, database and schema are
# there, fetches the browser libraries, and serves the site on http://127.0.0.1:8080 through nginx
# and fastcgi-mono-server4. With --detach it returns once the site answers, leaving the process ids
# of what it started in .run/*.pid (test.sh stops them); otherwise it runs until Ctrl+C.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p .run
rm -f .run/*.pid

# Browser libraries from the npm registry, copied to where the page links them.
npm ci --no-audit --no-fund
mkdir -p src/JS/lib src/jqueryui/css/cupertino src/CSS
cp node_modules/jquery/dist/jquery.min.js node_modules/jquery-ui/dist/jquery-ui.min.js \
   node_modules/datatables.net/js/dataTables.min.js src/JS/lib/
cp node_modules/jquery-ui/dist/themes/cupertino/jquery-ui.min.css src/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css
cp -r node_modules/jquery-ui/dist/themes/cupertino/images src/jqueryui/css/cupertino/
cp node_modules/datatables.net-dt/css/dataTables.dataTables.min.css src/CSS/jquery-DT-pagination.css

dotnet build stubs/SignIn.vbproj
dotnet build src/App.vbproj

# PostgreSQL: the first cluster of Debian's packages, started when it is down.
read -r pg_version pg_cluster pg_status pg_data < <(pg_lsclusters --no-header | awk '{print $1, $2, $4, $6; exit}')
if [ "$pg_status" != online ]; then
    pg_ctlcluster "$pg_version" "$pg_cluster" start
    head -n 1 "$pg_data/postmaster.pid" > .run/postgres.pid
fi
as_postgres() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -tAq "$@"; }
if [ -z "$(as_postgres -c "SELECT 1 FROM pg_roles WHERE rolname = 'openingcash'")" ]; then
    as_postgres -c "CREATE ROLE openingcash LOGIN PASSWORD 'openingcash'"
fi
if [ -z "$(as_postgres -c "SELECT 1 FROM pg_database WHERE datname = 'openingcash'")" ]; then
    as_postgres -c "CREATE DATABASE openingcash OWNER openingcash"
    PGPASSWORD=openingcash psql -v ON_ERROR_STOP=1 -q -h 127.0.0.1 -U openingcash -d openingcash -f src/App_Data/schema.sql
fi

fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > .run/fastcgi.log 2>&1 &
echo $! > .run/fastcgi.pid
nginx -p "$PWD" -c conf/nginx.conf &
for i in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/IP/OpeningCash.aspx && break
    sleep 1
done

echo "Open http://127.0.0.1:8080/SignIn.axd?UserCode=CASHIER&HoCode=HO1&IpCounter=C1"
if [ "${1:-}" != --detach ]; then
    trap 'kill $(cat .run/*.pid) 2>/dev/null' EXIT
    wait
fi
