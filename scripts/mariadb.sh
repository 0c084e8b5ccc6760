#!/usr/bin/env bash
# The private MariaDB of PeldaTec's runs and tests: its own data folder under <run>/mariadb,
# bound to 127.0.0.1 only, lower_case_table_names=1 (the program spells table names in mixed case),
# without strict mode (the program's generic editors send every field as a quoted text, '' for an
# empty number too, and rely on the server's conversion).
# Usage: scripts/mariadb.sh start|stop <run-folder> [port]
# The administrator account for "Einstellungen -> Datenbank initialisieren" is root / peldatec.
set -euo pipefail
cmd=$1; run=$(mkdir -p "$2" && cd "$2" && pwd); port=${3:-3307}
dir=$run/mariadb; sock=$dir/mysqld.sock
case $cmd in
start)
  mkdir -p "$dir"
  if [ -S "$sock" ] && mariadb -uroot -ppeldatec --socket="$sock" -e "select 1" >/dev/null 2>&1; then exit 0; fi
  fresh=0
  if [ ! -d "$dir/data/mysql" ]; then
    mariadb-install-db --no-defaults --skip-test-db --user=root --datadir="$dir/data" \
      --auth-root-authentication-method=normal --lower-case-table-names=1 >"$dir/install.log" 2>&1
    fresh=1
  fi
  mariadbd --no-defaults --user=root --datadir="$dir/data" --socket="$sock" --port="$port" \
    --bind-address=127.0.0.1 --lower-case-table-names=1 --pid-file="$dir/mariadb.pid" \
    --max-allowed-packet=64M --sql-mode=NO_ENGINE_SUBSTITUTION --log-error="$dir/error.log" >/dev/null 2>&1 &
  for _ in $(seq 1 60); do [ -S "$sock" ] && break; sleep 0.5; done
  if [ $fresh = 1 ]; then
    mariadb -uroot --socket="$sock" <<SQL
DELETE FROM mysql.global_priv WHERE User='';
ALTER USER 'root'@'localhost' IDENTIFIED BY 'peldatec';
CREATE OR REPLACE USER 'root'@'127.0.0.1' IDENTIFIED BY 'peldatec';
GRANT ALL PRIVILEGES ON *.* TO 'root'@'127.0.0.1' WITH GRANT OPTION;
FLUSH PRIVILEGES;
SQL
  fi
  echo "mariadb: 127.0.0.1:$port (admin root / peldatec)";;
stop)
  [ -f "$dir/mariadb.pid" ] && kill "$(cat "$dir/mariadb.pid")" 2>/dev/null || true;;
esac
