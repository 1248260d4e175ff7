# Shared by test.sh and start.sh: builds the project and runs its own PostgreSQL cluster in .pgdata/,
# on 127.0.0.1 and the port that the connection string in src/web.config names, and the site:
# fastcgi-mono-server4 behind nginx on http://127.0.0.1:8080 (state and logs in .run/).
set -euo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
PGPORT=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' "$ROOT/src/web.config" | head -n 1)
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
export PGPORT PGHOST=127.0.0.1 PGUSER=postgres MONO_IOMAP=all
SITE_URL=http://127.0.0.1:8080
RUN="$ROOT/.run"

# As root, the cluster runs as the user postgres.
as_pg() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

# Builds App.dll and puts the front-end files that the page links into src/Scripts and src/CSS.
build() {
    dotnet build "$ROOT/src/App.vbproj" -nologo -v q
    (cd "$ROOT/src" && npm ci --no-audit --no-fund --loglevel=error)
    local npm="$ROOT/src/node_modules"
    mkdir -p "$ROOT/src/Scripts" "$ROOT/src/CSS/jquery-ui"
    cp "$npm/jquery/dist/jquery.min.js" "$npm/jquery-ui/dist/jquery-ui.min.js" \
       "$npm/jquery-datetimepicker/build/jquery.datetimepicker.full.min.js" "$ROOT/src/Scripts/"
    cp "$npm/jquery-datetimepicker/build/jquery.datetimepicker.min.css" "$ROOT/src/CSS/jquery.datetimepicker.css"
    cp -r "$npm/jquery-ui/dist/themes/base/." "$ROOT/src/CSS/jquery-ui/"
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
    PGOPTIONS='-c client_min_messages=warning' psql -d emr -q -v ON_ERROR_STOP=1 -f "$ROOT/src/App_Data/emr.sql" >/dev/null
}

stop_db() {
    as_pg "$PGBIN/pg_ctl" -D "$ROOT/.pgdata" -m fast stop >/dev/null || true
}

start_site() {
    mkdir -p "$RUN"
    fastcgi-mono-server4 --applications=/:"$ROOT/src" --socket=unix:"$RUN/mono.sock" >"$RUN/mono.log" 2>&1 &
    echo $! >"$RUN/mono.pid"
    cat >"$RUN/nginx.conf" <<EOC
$([ "$(id -u)" = 0 ] && echo "user root;")
worker_processes 1;
pid $RUN/nginx.pid;
error_log $RUN/nginx.log;
events { worker_connections 64; }
http {
    access_log off;
    client_body_temp_path $RUN/body;
    fastcgi_temp_path $RUN/fastcgi;
    server {
        listen 127.0.0.1:8080;
        root $ROOT/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass unix:$RUN/mono.sock;
        }
    }
}
EOC
    nginx -c "$RUN/nginx.conf" -p "$RUN"
    # The first request starts the application; wait until the sign-in answers.
    for _ in $(seq 60); do
        curl -sf -o /dev/null "$SITE_URL/Login.aspx" && return 0
        sleep 1
    done
    echo "the site did not start; see $RUN/mono.log" >&2
    return 1
}

stop_site() {
    [ -f "$RUN/nginx.pid" ] && nginx -c "$RUN/nginx.conf" -p "$RUN" -s stop 2>/dev/null || true
    [ -f "$RUN/mono.pid" ] && kill "$(cat "$RUN/mono.pid")" 2>/dev/null || true
    rm -f "$RUN/mono.pid" "$RUN/mono.sock"
}
