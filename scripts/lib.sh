# Shared by start.sh and test.sh: build the page, run PostgreSQL and the host (fastcgi-mono-server4
# behind nginx) on 127.0.0.1. Runtime files go to .run/ in the project.
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
RUN=$ROOT/.run
HTTP_PORT=${HTTP_PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9124}
PGPORT=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' "$ROOT/web/web.config")
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
export MONO_IOMAP=all
mkdir -p "$RUN"

build() {
    if [ -f "$ROOT/web/package.json" ]; then (cd "$ROOT/web" && npm install --no-audit --no-fund --silent); fi
    dotnet build "$ROOT/src/App.vbproj" -nologo -v q && dotnet build "$ROOT/stubs/Stubs.vbproj" -nologo -v q
}

# Runs a PostgreSQL command as the postgres user when we are root (PostgreSQL refuses root).
as_pg() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

# Starts the cluster in .run/pgdata; with "fresh" the database is made anew from db/schema.sql.
db_start() {
    if [ ! -f "$RUN/pgdata/PG_VERSION" ]; then
        mkdir -p "$RUN/pgdata"
        [ "$(id -u)" = 0 ] && chown postgres "$RUN/pgdata"
        as_pg "$PGBIN/initdb" -D "$RUN/pgdata" -U cas --auth=trust -E UTF8 >/dev/null
    fi
    [ "$(id -u)" = 0 ] && chown postgres "$RUN"
    as_pg "$PGBIN/pg_ctl" -D "$RUN/pgdata" -l "$RUN/postgres.log" -w \
        -o "-p $PGPORT -k $RUN -c listen_addresses=127.0.0.1" start >/dev/null
    local psql="$PGBIN/psql -h 127.0.0.1 -p $PGPORT -U cas -v ON_ERROR_STOP=1 -q"
    if [ "${1:-}" = fresh ]; then $psql -d postgres -c "DROP DATABASE IF EXISTS cas"; fi
    if ! $psql -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'cas'" | grep -q 1; then
        $psql -d postgres -c "CREATE DATABASE cas" && $psql -d cas -f "$ROOT/db/schema.sql"
    fi
}

db_stop() {
    as_pg "$PGBIN/pg_ctl" -D "$RUN/pgdata" -m fast stop >/dev/null 2>&1 || true
}

host_start() {
    mkdir -p "$RUN/nginx"
    cat > "$RUN/nginx.conf" <<CONF
daemon on;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $RUN/nginx/body;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    server {
        listen 127.0.0.1:$HTTP_PORT;
        root $ROOT/web;
        location ~ ^/(bin|App_Data)/ { return 404; }
        location ~* \.(css|js|png|gif|jpg|ico)\$ { try_files \$uri =404; }
        location / {
            fastcgi_split_path_info ^(.+?\.(?:aspx|ashx|asmx|axd))(/.*)\$;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO \$fastcgi_path_info;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
    nohup fastcgi-mono-server4 /applications=/:"$ROOT/web" /socket=tcp:127.0.0.1:$FCGI_PORT >"$RUN/fastcgi.log" 2>&1 &
    echo $! >"$RUN/fastcgi.pid"
    nginx -c "$RUN/nginx.conf" -p "$RUN"
    for _ in $(seq 60); do
        curl -sf -o /dev/null "http://127.0.0.1:$HTTP_PORT/SignIn.ashx" && return 0
        sleep 1
    done
    echo "the host did not answer; see $RUN/fastcgi.log" >&2
    return 1
}

host_stop() {
    if [ -f "$RUN/nginx.pid" ]; then nginx -c "$RUN/nginx.conf" -p "$RUN" -s stop 2>/dev/null || true; fi
    if [ -f "$RUN/fastcgi.pid" ]; then kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null || true; fi
    rm -f "$RUN/fastcgi.pid"
}
