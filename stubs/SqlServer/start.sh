#!/usr/bin/env bash
# Starts the SQL Server stand-in (this folder) over Debian's PostgreSQL, in the background, with
# a freshly built database. Run as root; re-running restarts the stand-in (fresh database).
#   MELNEREN_SQL_PORT  port of the stand-in on 127.0.0.1 (default 1433)
#   MELNEREN_SQL_LOG   its log (default /tmp/melneren-sqlserver.log)
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${MELNEREN_SQL_PORT:-1433}
log=${MELNEREN_SQL_LOG:-/tmp/melneren-sqlserver.log}
pidfile=/tmp/melneren-sqlserver.$port.pid
pgpass=postgres

# PostgreSQL: the first cluster (made if there is none), started, the postgres user given a
# password so that the stand-in can log in over TCP on 127.0.0.1.
if ! command -v pg_lsclusters >/dev/null; then
    echo "PostgreSQL is not installed (apt-get install -y postgresql)" >&2
    exit 1
fi
if [ -z "$(pg_lsclusters -h)" ]; then
    pg_createcluster "$(ls /usr/lib/postgresql | sort -V | tail -1)" main >/dev/null
fi
read -r pgver pgname pgport _ < <(pg_lsclusters -h | head -1)
pg_ctlcluster "$pgver" "$pgname" status >/dev/null 2>&1 || pg_ctlcluster "$pgver" "$pgname" start
for _ in $(seq 60); do
    pg_isready -q -h 127.0.0.1 -p "$pgport" && break
    sleep 0.5
done
runuser -u postgres -- psql -q -p "$pgport" -c "ALTER USER postgres PASSWORD '$pgpass'" >/dev/null

# The stand-in: built, the previous one (if any) stopped, started, waited for.
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
if ! dotnet build "$here/SqlServer.vbproj" -c Release -nologo -v q >"$log" 2>&1; then
    cat "$log" >&2
    exit 1
fi
if [ -f "$pidfile" ]; then
    old=$(cat "$pidfile")
    if kill -0 "$old" 2>/dev/null; then
        kill "$old"
        for _ in $(seq 50); do kill -0 "$old" 2>/dev/null || break; sleep 0.2; done
    fi
    rm -f "$pidfile"
fi
for pid in $(ss -Hltnp "sport = :$port" | grep -o 'pid=[0-9]*' | cut -d= -f2 | sort -u); do
    if grep -q SqlServerStandIn "/proc/$pid/cmdline" 2>/dev/null; then
        kill "$pid"
        for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
    fi
done

MELNEREN_PG="Host=127.0.0.1;Port=$pgport;Username=postgres;Password=$pgpass" \
    setsid nohup dotnet "$here/bin/Release/net10.0/SqlServerStandIn.dll" --port "$port" >"$log" 2>&1 </dev/null &
pid=$!
echo "$pid" >"$pidfile"
for _ in $(seq 240); do
    if ! kill -0 "$pid" 2>/dev/null; then
        echo "the SQL Server stand-in ended; its log ($log):" >&2
        tail -n 30 "$log" >&2
        exit 1
    fi
    if grep -q "ready on" "$log" && (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
        echo "SQL Server stand-in on 127.0.0.1:$port (pid $pid, log $log)"
        exit 0
    fi
    sleep 0.5
done
echo "the SQL Server stand-in did not answer on port $port in 120 s; its log ($log):" >&2
tail -n 30 "$log" >&2
exit 1
