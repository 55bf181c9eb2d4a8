# Sourced by start.sh and test.sh: PostgreSQL in a data folder of its own on a loopback port,
# run as the postgres user, and the SQL Server stand-in (stubs/SqlServer) in front of it.
# db_start PGPORT SQLPORT DBNAME FRESH   (FRESH=1 drops the database first)
STANDIN="stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"

as_postgres() {
    if [ "$(id -u)" = 0 ]; then su postgres -s /bin/sh -c "$1"; else sh -c "$1"; fi
}

db_start() {
    local pgport=$1 sqlport=$2 db=$3 fresh=$4
    PGDATA_DIR=/var/tmp/teldalio/pg-$pgport
    PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
    mkdir -p /var/tmp/teldalio
    chmod 777 /var/tmp/teldalio
    if [ ! -f "$PGDATA_DIR/PG_VERSION" ]; then
        as_postgres "$PGBIN/initdb -D $PGDATA_DIR -A trust -U postgres -E UTF8" > /dev/null
    fi
    as_postgres "$PGBIN/pg_ctl -D $PGDATA_DIR status" > /dev/null ||
        as_postgres "$PGBIN/pg_ctl -D $PGDATA_DIR -l $PGDATA_DIR/log -w -o '-p $pgport -c listen_addresses=127.0.0.1 -c unix_socket_directories=$PGDATA_DIR' start" > /dev/null
    local psql="$PGBIN/psql -h 127.0.0.1 -p $pgport -U postgres -q"
    [ "$fresh" = 1 ] && $psql -c "DROP DATABASE IF EXISTS $db" postgres
    local pg="Host=127.0.0.1;Port=$pgport;Username=postgres;Database=$db"
    if [ -z "$($psql -tAc "SELECT 1 FROM pg_database WHERE datname='$db'" postgres)" ]; then
        $psql -c "CREATE DATABASE $db" postgres
        dotnet "$STANDIN" --pg "$pg" --init src/Sql/TeldaLio.sql stubs/SqlServer/Erp.sql
    fi
    dotnet "$STANDIN" --port "$sqlport" --pg "$pg" &
    STANDIN_PID=$!
    for _ in $(seq 1 100); do
        (exec 3<>/dev/tcp/127.0.0.1/$sqlport) 2>/dev/null && return 0
        sleep 0.2
    done
    echo "SQL Server stand-in did not start" >&2
    return 1
}

db_stop() {
    [ -n "$STANDIN_PID" ] && kill "$STANDIN_PID" 2>/dev/null
    [ -n "$PGDATA_DIR" ] && as_postgres "$PGBIN/pg_ctl -D $PGDATA_DIR -m fast stop" > /dev/null 2>&1
    return 0
}
