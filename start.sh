#!/usr/bin/env bash
# Builds PeldaTec if needed, starts the private MariaDB (127.0.0.1:3307, admin root / peldatec) and
# the stand-in servers, then runs the program under Mono (on $DISPLAY, else in a virtual display).
set -euo pipefail
top=$(cd "$(dirname "$0")" && pwd); cd "$top"
run=$top/.run; mkdir -p "$run"
export MONO_IOMAP=all LANG=de_DE.UTF-8 WELLARIA_TELEMETRY=0
bin=001_PeldaTec/src/bin/Debug/net48
dotnet build 001_PeldaTec/src/PeldaTec.vbproj -nologo -v:q
stubs/Mustang/install.sh "$bin"
scripts/mariadb.sh start "$run" 3307
stubs/servers/start-servers.sh "$run"
cd "$bin"
if [ -n "${DISPLAY:-}" ]; then
  exec mono PeldaTec.exe
else
  exec xvfb-run -a -s "-screen 0 1920x1080x24" mono PeldaTec.exe
fi
