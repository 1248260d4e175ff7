# Shared by test.sh and start.sh: builds the project and runs its own PostgreSQL cluster in .pgdata/,
# on 127.0.0.1 and the port that the connection string in src/web.config names.
set -euo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
PGPORT=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' "$ROOT/src/web.config" | head -n 1)
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
export PGPORT PGHOST=127.0.0.1 PGUSER=postgres

# As root, the cluster runs as the user postgres.
as_pg() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

build() {
    dotnet build "$ROOT/src/App.vbproj" -nologo -v q
}

start_db() {
    local data="$ROOT/.pgdata"
    if [ ! -d "$data" ]; then
        mkdir -p "$data"
        [ "$(id -u)" = 0 ] && chown postgres "$data"
        as_pg "$PGBIN/initdb" -D "$data" -U postgres --auth=trust >/dev/null
    fi
    as_pg "$PGBIN/pg_ctl" -D "$data" -l "$data/server.log" -w -o "-p $PGPORT -c listen_addresses=127.0.0.1 -k ''" start >/dev/null
    psql -d postgres -qtAc "SELECT 1 FROM pg_database WHERE datname = 'emr'" | grep -q 1 || psql -d postgres -qc "CREATE DATABASE emr"
    psql -d emr -q -v ON_ERROR_STOP=1 -f "$ROOT/src/App_Data/emr.sql" >/dev/null
}

stop_db() {
    as_pg "$PGBIN/pg_ctl" -D "$ROOT/.pgdata" -m fast stop >/dev/null || true
}
