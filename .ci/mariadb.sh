#!/usr/bin/env bash
# MariaDB for runs and CI: Debian's mariadbd on 127.0.0.1 with its own data folder.
#   bash .ci/mariadb.sh start   start the server (creating the data folder the first time) and the login user
#   bash .ci/mariadb.sh load    (re)create the databases peg_erp00 and erp_manager and load their schemas
#   bash .ci/mariadb.sh stop    stop the server
# Settings (environment): ERP_DB_DIR (default /tmp/erp-mariadb), ERP_DB_PORT (3306),
# ERP_DB_USER / ERP_DB_PASS (erp / erp_pass: the program's settings dialog wants a password of 4+ characters).
set -euo pipefail
cd "$(dirname "$0")/.."

DIR=${ERP_DB_DIR:-/tmp/erp-mariadb}
PORT=${ERP_DB_PORT:-3306}
DB_USER=${ERP_DB_USER:-erp}
DB_PASS=${ERP_DB_PASS:-erp_pass}
PEG_DB=peg_erp00
DEM_DB=erp_manager
CNF="$DIR/my.cnf"
SOCK="$DIR/mysqld.sock"
ME=$(id -un)

admin() { mariadb --no-defaults --default-character-set=utf8mb4 --socket="$SOCK" -u "$ME" "$@"; }

write_cnf() {
  mkdir -p "$DIR"
  # The code mixes the case of table names and aliases: lower_case_table_names=1 must be set before the
  # data folder is created. The code writes '' and 'True' into typed columns: a non-strict sql_mode.
  cat > "$CNF" <<EOF
[mysqld]
datadir=$DIR/data
socket=$SOCK
pid-file=$DIR/mysqld.pid
log-error=$DIR/mysqld.err
bind-address=127.0.0.1
port=$PORT
lower_case_table_names=1
sql_mode=NO_ENGINE_SUBSTITUTION
character-set-server=utf8mb4
collation-server=utf8mb4_general_ci
skip-log-bin
EOF
}

start() {
  if [ -S "$SOCK" ] && admin -e "SELECT 1" >/dev/null 2>&1; then
    echo "mariadb: already running on 127.0.0.1:$PORT ($DIR)"
  else
    write_cnf
    if [ ! -d "$DIR/data/mysql" ]; then
      mariadb-install-db --defaults-file="$CNF" --user="$ME" --skip-test-db >"$DIR/install.log" 2>&1 \
        || { cat "$DIR/install.log"; exit 1; }
    fi
    nohup mariadbd --defaults-file="$CNF" --user="$ME" >/dev/null 2>&1 &
    for _ in $(seq 1 60); do
      admin -e "SELECT 1" >/dev/null 2>&1 && break
      sleep 1
    done
    admin -e "SELECT 1" >/dev/null 2>&1 || { echo "mariadb: did not start"; tail -n 30 "$DIR/mysqld.err"; exit 1; }
    echo "mariadb: started on 127.0.0.1:$PORT ($DIR)"
  fi
  admin <<EOF
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASS';
CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'127.0.0.1' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'localhost' WITH GRANT OPTION;
FLUSH PRIVILEGES;
EOF
}

load() {
  # The program's own structure run (Settings_DataBase_Structure) sends the script's statements as they
  # are, with the chosen database as the default one: no placeholder is replaced, so the client loads the
  # same file into the same default database.
  local dem_script
  dem_script=$(ls src/DB\ Files/*.sql | sort -V | tail -n 1)
  admin -e "DROP DATABASE IF EXISTS \`$PEG_DB\`; DROP DATABASE IF EXISTS \`$DEM_DB\`;
            CREATE DATABASE \`$PEG_DB\`; CREATE DATABASE \`$DEM_DB\`;"
  admin "$PEG_DB" < stubs/PEG_DB/peg_erp.sql
  admin "$DEM_DB" < "$dem_script"
  echo "mariadb: loaded $PEG_DB (stubs/PEG_DB/peg_erp.sql) and $DEM_DB ($dem_script)"
}

stop() {
  if [ -f "$DIR/mysqld.pid" ]; then
    local pid
    pid=$(cat "$DIR/mysqld.pid")
    kill "$pid" 2>/dev/null || true
    for _ in $(seq 1 30); do kill -0 "$pid" 2>/dev/null || break; sleep 1; done
    echo "mariadb: stopped"
  else
    echo "mariadb: not running"
  fi
}

case "${1:-}" in
  start) start ;;
  load) load ;;
  stop) stop ;;
  *) echo "usage: $0 start|load|stop" >&2; exit 2 ;;
esac
