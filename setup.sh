# Sourced by start.sh and test.sh: installs what is missing, starts PostgreSQL, prepares the database
# (role, database, schema) and builds the site into src/bin; start_site serves it. At exit it stops what it
# started.
set -euo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
RUN=/tmp/insurance-closing
STARTED_PIDS=()
STARTED_CLUSTER=
stop_started() {
    [ ${#STARTED_PIDS[@]} -eq 0 ] || kill "${STARTED_PIDS[@]}" 2>/dev/null || true
    wait 2>/dev/null || true
    [ -z "$STARTED_CLUSTER" ] || pg_ctlcluster $STARTED_CLUSTER stop
}
trap stop_started EXIT

missing=$(for p in mono-devel mono-fastcgi-server4 libmono-system-web-extensions4.0-cil nginx postgresql curl; do
    dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
fi

read -r pg_version pg_cluster _ pg_status _ < <(pg_lsclusters -h | head -n 1)
if [[ "$pg_status" != online* ]]; then
    pg_ctlcluster "$pg_version" "$pg_cluster" start
    STARTED_CLUSTER="$pg_version $pg_cluster"
fi
as_postgres() { (cd / && runuser -u postgres -- psql -qtAc "$1"); }
[ "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'insurance'")" = 1 ] ||
    as_postgres "CREATE ROLE insurance LOGIN PASSWORD 'insurance'"
[ "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'insurance'")" = 1 ] ||
    as_postgres "CREATE DATABASE insurance OWNER insurance"
as_site() { PGPASSWORD=insurance psql -qtA -h 127.0.0.1 -U insurance -d insurance -v ON_ERROR_STOP=1 "$@"; }
as_site -f "$ROOT/src/App_Data/schema.sql"

dotnet build "$ROOT/stubs/Login/Login.vbproj" -nologo -v q
dotnet build "$ROOT/src/App.vbproj" -nologo -v q

# Mono's FastCGI server on a loopback port, behind nginx on 127.0.0.1:8080 (conf/nginx.conf).
start_site() {
    mkdir -p "$RUN"
    fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9081 &
    STARTED_PIDS+=($!)
    nginx -p "$ROOT/" -e stderr -c conf/nginx.conf &
    STARTED_PIDS+=($!)
    for _ in $(seq 120); do
        curl -s -o /dev/null http://127.0.0.1:8080/Login.aspx && return 0
        sleep 1
    done
    echo "the site did not answer at http://127.0.0.1:8080" >&2
    return 1
}
