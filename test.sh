#!/usr/bin/env bash
# Builds everything, starts the private MariaDB and the stand-in servers, runs every test under
# Mono inside a virtual X display (a process for each test file of the program), and ends with the line "N passed, N failed".
set -uo pipefail
top=$(cd "$(dirname "$0")" && pwd); cd "$top"
run=$top/.run; mkdir -p "$run"
# the program's ini file, trial data and trusted certificates of a test run stay in the run folder
export XDG_DATA_HOME=$run/home/data XDG_CONFIG_HOME=$run/home/config
mkdir -p "$XDG_DATA_HOME" "$XDG_CONFIG_HOME"
export MONO_IOMAP=all WELLARIA_TELEMETRY=0
export PELDATEC_RUN="$run" PELDATEC_DB_PORT=${PELDATEC_DB_PORT:-3307} PELDATEC_MAILBOX=${PELDATEC_MAILBOX:-$run/mail.mbox}

projects=(002_WellaRia/WellaRia.Tests/WellaRia.Tests.csproj 001_PeldaTec/PeldaTec.Tests/PeldaTec.Tests.vbproj)
for p in "${projects[@]}"; do
  [ -f "$p" ] || continue
  dotnet build "$p" -nologo -v:q -c Debug || { echo "build failed: $p"; echo "0 passed, 1 failed"; exit 1; }
done

scripts/mariadb.sh start "$run" "$PELDATEC_DB_PORT" >/dev/null
stubs/servers/start-servers.sh "$run" >/dev/null
stubs/Mustang/install.sh 001_PeldaTec/PeldaTec.Tests/bin/Debug/net48

runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472 2>/dev/null)
passed=0; failed=0
# run <test dll> <xml> [xunit options]: one test process in a virtual display; a process that dies
# before it writes its results, or whose tests could not open the virtual display, is run once more.
run_tests() {
  local dll=$1 xml=$2; shift 2
  for attempt in 1 2; do
    rm -f "$xml"
    (cd "$(dirname "$dll")" && HOME=$run/home LANG=de_DE.UTF-8 xvfb-run -a -s "-screen 0 1920x1080x24" \
      timeout -k 20 1200 mono xunit.console.exe "$(basename "$dll")" -noshadow -parallel none -xml "$xml" "$@")
    [ -f "$xml" ] && ! grep -q "Could not open display" "$xml" && break
  done
  if [ -f "$xml" ]; then
    read -r p f < <(python3 -c "import sys,xml.etree.ElementTree as E; a=E.parse(sys.argv[1]).getroot().find('assembly'); print(int(a.get('passed')), int(a.get('failed'))+int(a.get('errors',0)))" "$xml")
    passed=$((passed + p)); failed=$((failed + f))
  else
    failed=$((failed + 1))
  fi
}
for p in "${projects[@]}"; do
  [ -f "$p" ] || continue
  name=$(basename "$p"); name=${name%.*}
  dll=$(dirname "$p")/bin/Debug/net48/$name.dll
  # the runner sits beside the tests, so the program finds its images and files in its own folder
  cp -u "$runner"/* "$(dirname "$dll")/"
  if [[ $name == PeldaTec.Tests ]]; then
    # The program keeps its state in its forms' default instances: each test file's classes run in
    # a process of their own.
    for file in "$(dirname "$p")"/*.vb; do
      classes=()
      for c in $(sed -n 's/^Public Class \([A-Za-z0-9_]*\).*/\1/p' "$file"); do classes+=(-class "PeldaTec.Tests.$c"); done
      [ ${#classes[@]} -gt 0 ] && grep -q "<Fact\|<Theory" "$file" || continue
      run_tests "$dll" "$run/$name.$(basename "$file" .vb).xml" "${classes[@]}"
    done
  else
    run_tests "$dll" "$run/$name.xml"
  fi
done
stubs/servers/stop-servers.sh "$run" >/dev/null
scripts/mariadb.sh stop "$run"
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
