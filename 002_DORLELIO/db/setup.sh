#!/bin/bash
# Loads the MySQL-path database (DB_TYPE 1) into the local MariaDB: starts the server if needed,
# recreates admax_db (system) and dorlelio_db (ship), creates the application user and loads
# schema.sql + seed.sql. Run as root on Debian (MariaDB from Debian packages, no systemd).
# Safe to re-run: the two databases are dropped and loaded again.
set -euo pipefail
cd "$(dirname "$0")"

DB_USER="${DORLELIO_DB_USER:-dorlelio}"
DB_PASS="${DORLELIO_DB_PASS:-dorlelio}"
SYSDB=admax_db
SHPDB=dorlelio_db
SOCK=/run/mysqld/mysqld.sock
LOG=/var/log/mysql/dorlelio-mariadbd.log

ping_server() { mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; }

if ! ping_server; then
  mkdir -p /run/mysqld /var/log/mysql
  chown mysql:mysql /run/mysqld /var/log/mysql
  if [ ! -d /var/lib/mysql/mysql ]; then
    mariadb-install-db --user=mysql --datadir=/var/lib/mysql >/dev/null
  fi
  setsid nohup /usr/sbin/mariadbd --user=mysql --socket="$SOCK" >>"$LOG" 2>&1 </dev/null &
  for _ in $(seq 1 60); do
    ping_server && break
    sleep 1
  done
  ping_server || { echo "setup.sh: MariaDB did not start (see $LOG)" >&2; exit 1; }
fi

sql() { mariadb --socket="$SOCK" -uroot --default-character-set=utf8mb4 "$@"; }

sql -e "DROP DATABASE IF EXISTS $SYSDB; DROP DATABASE IF EXISTS $SHPDB;"
sql < schema.sql
sql < seed.sql
sql <<EOF
CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASS';
ALTER USER '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
ALTER USER '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASS';
GRANT ALL PRIVILEGES ON $SYSDB.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
GRANT ALL PRIVILEGES ON $SHPDB.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
GRANT ALL PRIVILEGES ON spics_db.* TO '$DB_USER'@'localhost', '$DB_USER'@'127.0.0.1';
FLUSH PRIVILEGES;
EOF

# Folders PMSC.ini names (DB PATH, import/export and work folders).
mkdir -p /tmp/dorlelio/data /tmp/dorlelio/imp /tmp/dorlelio/exp /tmp/dorlelio/work /tmp/dorlelio/server

mariadb -h127.0.0.1 -u"$DB_USER" -p"$DB_PASS" -N -e \
  "SELECT CONCAT('setup.sh: loaded ', (SELECT COUNT(*) FROM $SYSDB.M_SHIP), ' ships, ',
          (SELECT COUNT(*) FROM $SHPDB.M_PLAN), ' plans, ', (SELECT COUNT(*) FROM $SHPDB.M_REPORT), ' reports')"
