#!/usr/bin/env bash
# Stops what host/start.sh started.
ROOT=$(cd "$(dirname "$0")/.." && pwd)
RUN="$ROOT/.run"
for name in nginx fastcgi; do
    pid=$(cat "$RUN/$name.pid" 2>/dev/null) || continue
    kill "$pid" 2>/dev/null
    for _ in $(seq 20); do kill -0 "$pid" 2>/dev/null || break; sleep 0.5; done
    kill -9 "$pid" 2>/dev/null
    rm -f "$RUN/$name.pid"
done
[ -f "$RUN/pgdata/postmaster.pid" ] && runuser -u postgres -- "$(ls -d /usr/lib/postgresql/*/bin | tail -n 1)/pg_ctl" -D "$RUN/pgdata" -m fast -w stop >/dev/null
exit 0
