#!/bin/bash
# Starts the local stand-ins for the servers the program talks to, on 127.0.0.1 only: SMTP sink (587), KI service (8088), FTP (2121, passive 30000-30009), SQL Server/TDS (1433),
# static web server (8089: the update check's version file and the help document).
# Usage: start-servers.sh <run folder>   Idempotent: a stand-in already running from that folder is left as it is.
# Writes <run>/<name>.pid and <name>.log, the mailbox <run>/mail.mbox and the certificates <run>/certs/.
# Optional: FTP_ROOT (folder holding Preisliste/), TDS_DATA (folder with one folder per database), TDS_USER/TDS_PASSWORD (else any login), KI_CORPUS (text files for research),
# WWW_ROOT (folder the static web server serves, default www/).
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
stubs="$(dirname "$here")"
run="${1:?Aufruf: start-servers.sh <Laufordner>}"
mkdir -p "$run"
run="$(cd "$run" && pwd)"
python=/usr/bin/python3

SMTP_PORT=587
KI_PORT=8088
FTP_PORT=2121
FTP_PASSIVE=30000-30009
TDS_PORT=1433
WWW_PORT=8089

running() {
    local pidfile="$run/$1.pid"
    [ -s "$pidfile" ] || return 1
    local pid
    pid="$(cat "$pidfile")"
    kill -0 "$pid" 2>/dev/null && tr '\0' ' ' < "/proc/$pid/cmdline" 2>/dev/null | grep -q -- "$2"
}

port_open() {
    (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null
}

build() {
    local project="$stubs/$1" exe="$stubs/$1/bin/Debug/net48/$2"
    if [ ! -f "$exe" ]; then
        dotnet build "$project" -nologo -v:q >"$run/build-$1.log" 2>&1 || { echo "Bauen von $1 fehlgeschlagen, siehe $run/build-$1.log" >&2; exit 1; }
    fi
    echo "$exe"
}

# start <name> <port> <marker in its command line> <command...>
start() {
    local name="$1" port="$2" marker="$3"
    shift 3
    if running "$name" "$marker"; then
        echo "$name läuft schon (pid $(cat "$run/$name.pid"), Port $port)"
        return
    fi
    if port_open "$port"; then
        echo "Port $port ist von einem anderen Prozess belegt; $name nicht gestartet" >&2
        exit 1
    fi
    nohup "$@" >"$run/$name.log" 2>&1 </dev/null &
    local pid=$!
    echo "$pid" >"$run/$name.pid"
    for _ in $(seq 1 100); do
        if port_open "$port"; then
            echo "$name gestartet (pid $pid, 127.0.0.1:$port)"
            return
        fi
        if ! kill -0 "$pid" 2>/dev/null; then break; fi
        sleep 0.2
    done
    echo "$name ist nicht bereit; Protokoll $run/$name.log:" >&2
    tail -n 20 "$run/$name.log" >&2
    exit 1
}

if [ "$(id -u)" -eq 0 ]; then
    "$here/make-cert.sh" "$run/certs"
    start smtp "$SMTP_PORT" smtp_sink.py "$python" "$here/smtp_sink.py" --port "$SMTP_PORT" --mbox "$run/mail.mbox" \
        --cert "$run/certs/server.crt" --key "$run/certs/server.key"
else
    echo "SMTP-Sink nicht gestartet: Port $SMTP_PORT braucht root" >&2
fi

ki="$(build KiService KiService.exe)"
ki_args=(--port "$KI_PORT")
if [ -n "${KI_CORPUS:-}" ]; then ki_args+=(--corpus "$KI_CORPUS"); fi
start ki "$KI_PORT" KiService.exe mono "$ki" "${ki_args[@]}"

start ftp "$FTP_PORT" ftp_server.py "$python" "$here/ftp_server.py" --port "$FTP_PORT" --passive "$FTP_PASSIVE" \
    --root "${FTP_ROOT:-$here/ftp-root}"

tds="$(build TdsServer TdsServer.exe)"
tds_args=(--port "$TDS_PORT" --data "${TDS_DATA:-$stubs/TdsServer/Daten}")
if [ -n "${TDS_USER:-}" ]; then tds_args+=(--user "$TDS_USER" --password "${TDS_PASSWORD:-}"); fi
start tds "$TDS_PORT" TdsServer.exe mono "$tds" "${tds_args[@]}"

start www "$WWW_PORT" http.server "$python" -m http.server "$WWW_PORT" --bind 127.0.0.1 --directory "${WWW_ROOT:-$here/www}"
