#!/usr/bin/env bash
# Starts MariaDB on this machine, creates the two databases (HazShipper: the company data, HAZMAT: the
# regulatory reference data) and their user, writes the DSNs HazShipper and HAZMAT into unixODBC's odbc.ini
# and loads the schema and seed rows. Needs Debian's mariadb-server, unixodbc and odbc-mariadb; run as root.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)

cat > /etc/mysql/mariadb.conf.d/99-hazshipper.cnf <<'CNF'
[mysqld]
lower_case_table_names = 1
sql_mode = 'NO_BACKSLASH_ESCAPES'
bind-address = 127.0.0.1
CNF

if ! mariadb-admin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (service mariadb start || (mysqld_safe >/dev/null 2>&1 &)) >/dev/null 2>&1 || true
  for _ in $(seq 1 60); do mariadb-admin ping >/dev/null 2>&1 && break; sleep 1; done
fi

mariadb <<'SQL'
SET GLOBAL sql_mode = 'NO_BACKSLASH_ESCAPES';
DROP DATABASE IF EXISTS hazshipper;
DROP DATABASE IF EXISTS hazmat;
CREATE DATABASE hazshipper CHARACTER SET utf8mb4;
CREATE DATABASE hazmat CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'hazshipper'@'localhost' IDENTIFIED BY 'hazshipper';
CREATE USER IF NOT EXISTS 'hazshipper'@'127.0.0.1' IDENTIFIED BY 'hazshipper';
GRANT ALL ON hazshipper.* TO 'hazshipper'@'localhost';
GRANT ALL ON hazmat.* TO 'hazshipper'@'localhost';
GRANT ALL ON hazshipper.* TO 'hazshipper'@'127.0.0.1';
GRANT ALL ON hazmat.* TO 'hazshipper'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL

for f in "$here"/hazshipper/*.sql; do [ -e "$f" ] && mariadb hazshipper < "$f"; done
for f in "$here"/hazmat/*.sql; do [ -e "$f" ] && mariadb hazmat < "$f"; done

odbcini=$(odbcinst -j | sed -n 's/^SYSTEM DATA SOURCES: *//p')
for dsn in HazShipper HAZMAT; do
  db=$(echo "$dsn" | tr 'A-Z' 'a-z')
  odbcinst -u -s -l -n "$dsn" >/dev/null 2>&1 || true
  cat >> "${odbcini:-/etc/odbc.ini}" <<INI
[$dsn]
Driver = MariaDB Unicode
Server = localhost
Database = $db
User = hazshipper
Password = hazshipper
Option = 3
INI
done
echo "MariaDB is up; DSNs HazShipper and HAZMAT point at it."
