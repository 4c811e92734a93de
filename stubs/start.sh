#!/usr/bin/env bash
# Starts the stand-ins the program talks to, when they are not running yet:
#  - MariaDB on 127.0.0.1:3307 (its own data folder, default /tmp/zaltetix-db, env ZT_DB_DIR), with
#    the database zaltetix (user zaltetix/zaltetix) loaded from stubs/db/schema.sql + seed.sql;
#  - stubs/AdminServer, the stand-in for the missing Admin web service, on http://127.0.0.1:8181/
#    (env ZT_PORT), run with mono, log in /tmp/zaltetix-server.log.
# Idempotent. ZT_RESEED=1 drops every table and reloads schema + seed (a known starting state).
set -u
AQUI="$(cd "$(dirname "$0")" && pwd)"
DB_DIR="${ZT_DB_DIR:-/tmp/zaltetix-db}"
DB_PORT=3307
SOCK="$DB_DIR/mysqld.sock"
WEB_PORT="${ZT_PORT:-8181}"
LOG_SERVIDOR=/tmp/zaltetix-server.log
SERVIDOR="$AQUI/AdminServer"
EXE="$SERVIDOR/bin/Debug/net48/AdminServer.exe"

falla() { echo "start.sh: $*" >&2; exit 1; }

db_responde() {
  mariadb-admin --no-defaults --protocol=tcp -h127.0.0.1 -P"$DB_PORT" -uzaltetix -pzaltetix \
    --connect-timeout=2 ping >/dev/null 2>&1
}

# --- the Debian packages (being installed by apt on a fresh machine) -------------------------
for i in $(seq 1 120); do
  command -v mariadbd >/dev/null && command -v mono >/dev/null && break
  [ "$i" = 1 ] && echo "start.sh: waiting for mariadbd and mono to be installed..."
  sleep 5
done
command -v mariadbd >/dev/null || falla "mariadbd missing (apt-get install mariadb-server)"
command -v mono >/dev/null || falla "mono missing (apt-get install mono-devel)"

# --- MariaDB ---------------------------------------------------------------------------------
if ! db_responde; then
  mkdir -p "$DB_DIR"
  if [ ! -d "$DB_DIR/mysql" ]; then
    echo "start.sh: initialising $DB_DIR"
    mariadb-install-db --no-defaults --user=root --datadir="$DB_DIR" --skip-test-db \
      --auth-root-authentication-method=socket >"$DB_DIR/install.log" 2>&1 \
      || falla "mariadb-install-db failed, see $DB_DIR/install.log"
  fi
  echo "start.sh: starting MariaDB on 127.0.0.1:$DB_PORT"
  setsid nohup mariadbd --no-defaults --user=root --datadir="$DB_DIR" \
    --bind-address=127.0.0.1 --port="$DB_PORT" --socket="$SOCK" --pid-file="$DB_DIR/mysqld.pid" \
    --log-error="$DB_DIR/error.log" --lower_case_table_names=1 --sql_mode='' --skip-name-resolve \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
    --innodb-buffer-pool-size=64M >/dev/null 2>&1 < /dev/null &
  for i in $(seq 1 60); do
    mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break
    sleep 1
  done
  mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1 \
    || falla "MariaDB did not start, see $DB_DIR/error.log"
fi

# Administration through our own socket (as root); without it (a MariaDB started elsewhere) only
# the zaltetix user is at hand.
if [ -S "$SOCK" ] && mariadb --no-defaults --socket="$SOCK" -uroot -e "select 1" >/dev/null 2>&1; then
  ADMIN=(mariadb --no-defaults --socket="$SOCK" -uroot --default-character-set=utf8mb4)
  "${ADMIN[@]}" -e "CREATE DATABASE IF NOT EXISTS zaltetix CHARACTER SET utf8mb4;
    CREATE USER IF NOT EXISTS 'zaltetix'@'127.0.0.1' IDENTIFIED BY 'zaltetix';
    CREATE USER IF NOT EXISTS 'zaltetix'@'localhost' IDENTIFIED BY 'zaltetix';
    GRANT ALL ON zaltetix.* TO 'zaltetix'@'127.0.0.1';
    GRANT ALL ON zaltetix.* TO 'zaltetix'@'localhost';" || falla "cannot create database zaltetix"
else
  ADMIN=(mariadb --no-defaults --protocol=tcp -h127.0.0.1 -P"$DB_PORT" -uzaltetix -pzaltetix --default-character-set=utf8mb4)
fi

TABLAS=$("${ADMIN[@]}" -N -e "select count(*) from information_schema.tables where table_schema='zaltetix'") \
  || falla "cannot reach database zaltetix"
if [ "$TABLAS" = 0 ] || [ "${ZT_RESEED:-0}" = 1 ]; then
  echo "start.sh: loading schema.sql and seed.sql into zaltetix"
  # Tables are dropped, not the database, so the server's pooled connections stay valid.
  LISTA=$("${ADMIN[@]}" -N -e "select ifnull(group_concat(concat('\`',table_name,'\`')),'') from information_schema.tables where table_schema='zaltetix'")
  if [ -n "$LISTA" ]; then
    "${ADMIN[@]}" zaltetix -e "SET FOREIGN_KEY_CHECKS=0; DROP TABLE IF EXISTS $LISTA;" || falla "cannot drop the tables"
  fi
  "${ADMIN[@]}" zaltetix < "$AQUI/db/schema.sql" || falla "schema.sql failed"
  "${ADMIN[@]}" zaltetix < "$AQUI/db/seed.sql" || falla "seed.sql failed"
fi

# --- the Admin web service stand-in ----------------------------------------------------------
web_responde() { curl -s -o /dev/null --max-time 3 "http://127.0.0.1:$WEB_PORT/"; }

if ! web_responde; then
  if [ ! -f "$EXE" ] || [ -n "$(find "$SERVIDOR" "$AQUI/../src/Admin_Web" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' -o -name '*.config' \) -newer "$EXE" 2>/dev/null)" ]; then
    echo "start.sh: building stubs/AdminServer"
    dotnet build "$SERVIDOR/AdminServer.vbproj" -nologo -v q >/tmp/zaltetix-server-build.log 2>&1 \
      || { cat /tmp/zaltetix-server-build.log >&2; falla "build of stubs/AdminServer failed"; }
  fi
  echo "start.sh: starting the Admin web service stand-in on http://127.0.0.1:$WEB_PORT/"
  (cd "$(dirname "$EXE")" && ZT_PORT="$WEB_PORT" setsid nohup mono AdminServer.exe >>"$LOG_SERVIDOR" 2>&1 < /dev/null &)
  for i in $(seq 1 60); do
    web_responde && break
    sleep 1
  done
  web_responde || falla "the server does not answer, see $LOG_SERVIDOR"
fi
echo "start.sh: MariaDB on 127.0.0.1:$DB_PORT, Admin stand-in on http://127.0.0.1:$WEB_PORT/Admin/Admin.asmx"
