# Shared by test.sh and start.sh: builds the site, starts its PostgreSQL cluster and serves src/.
# Sourced, not run.
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")"
ROOT=$(pwd)
PG=/usr/lib/postgresql/15/bin
PGDATA="$ROOT/.pgdata"
RUN="$ROOT/.run"

build() {
    dotnet build src/App.vbproj -nologo -v q
    dotnet build stubs/Stubs.vbproj -nologo -v q
    (cd src && npm install --no-audit --no-fund --silent)
}

# Starts the cluster on 127.0.0.1:5433; makes it and the database from src/Database/schema.sql on
# first use, with the rows of sample.sql for a first start.
start_db() {
    if [ ! -d "$PGDATA" ]; then
        mkdir -p "$PGDATA" && chown postgres: "$PGDATA"
        runuser -u postgres -- "$PG/initdb" -D "$PGDATA" -U postgres -A trust >/dev/null
        local fresh=1
    fi
    runuser -u postgres -- "$PG/pg_ctl" -D "$PGDATA" -l "$PGDATA/server.log" -w \
        -o "-h 127.0.0.1 -p 5433 -k /tmp" start >/dev/null
    if [ -n "${fresh:-}" ]; then
        psql -q -h 127.0.0.1 -p 5433 -U postgres -c "CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'" \
            -c "CREATE DATABASE pharmacystore OWNER pharmacy"
        psql -q -h 127.0.0.1 -p 5433 -U pharmacy -d pharmacystore -v ON_ERROR_STOP=1 \
            -f src/Database/schema.sql -f src/Database/sample.sql
    fi
}

# Serves src/ with fastcgi-mono-server4 behind nginx on http://127.0.0.1:8080/ (stubs/ at /stubs/).
start_site() {
    mkdir -p "$RUN/tmp"
    cat > "$RUN/nginx.conf" <<CONF
daemon off;
user root;
pid $RUN/nginx.pid;
error_log $RUN/nginx.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $RUN/tmp;
    fastcgi_temp_path $RUN/tmp;
    proxy_temp_path $RUN/tmp;
    uwsgi_temp_path $RUN/tmp;
    scgi_temp_path $RUN/tmp;
    server {
        listen 127.0.0.1:8080;
        root $ROOT/src;
        location /stubs/ { alias $ROOT/stubs/; }
        location / {
            fastcgi_pass 127.0.0.1:9000;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
    fastcgi-mono-server4 /applications=/:"$ROOT/src/" /socket=tcp:127.0.0.1:9000 > "$RUN/fastcgi.log" 2>&1 &
    MONO_PID=$!
    nginx -c "$RUN/nginx.conf" &
    NGINX_PID=$!
    for _ in $(seq 60); do
        curl -s -o /dev/null http://127.0.0.1:8080/Login.aspx && return 0
        sleep 1
    done
    echo "the site did not start: see $RUN/" >&2
    return 1
}

stop_all() {
    [ -n "${NGINX_PID:-}" ] && kill "$NGINX_PID" 2>/dev/null || true
    [ -n "${MONO_PID:-}" ] && kill "$MONO_PID" 2>/dev/null || true
    runuser -u postgres -- "$PG/pg_ctl" -D "$PGDATA" -m fast stop >/dev/null || true
}
