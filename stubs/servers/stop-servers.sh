#!/bin/bash
# Stops the stand-in servers that start-servers.sh started from the same run folder (by their pid files).
# Usage: stop-servers.sh <run folder>
set -uo pipefail
run="${1:?Aufruf: stop-servers.sh <Laufordner>}"
for name in smtp ki ftp tds www; do
    pidfile="$run/$name.pid"
    [ -s "$pidfile" ] || continue
    pid="$(cat "$pidfile")"
    if kill -0 "$pid" 2>/dev/null; then
        kill "$pid" 2>/dev/null
        for _ in $(seq 1 25); do
            kill -0 "$pid" 2>/dev/null || break
            sleep 0.2
        done
        kill -0 "$pid" 2>/dev/null && kill -9 "$pid" 2>/dev/null
        echo "$name beendet (pid $pid)"
    fi
    rm -f "$pidfile"
done
