# Shared by test.sh and start.sh: builds the site, starts its PostgreSQL cluster and serves src/.
# Sourced, not run.
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")"
ROOT=$(pwd)
PG=/usr/lib/postgresql/15/bin
PGDATA="$ROOT/.pgdata"
export MONO_IOMAP=all

build() {
    dotnet build src/App.vbproj -nologo -v q
}

# Starts the cluster on 127.0.0.1:5433; makes it and the database from src/Database/schema.sql on first use.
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
        psql -q -h 127.0.0.1 -p 5433 -U pharmacy -d pharmacystore -v ON_ERROR_STOP=1 -f src/Database/schema.sql
    fi
}

stop_all() {
    runuser -u postgres -- "$PG/pg_ctl" -D "$PGDATA" -m fast stop >/dev/null || true
}
