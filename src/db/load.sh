#!/bin/bash
# Starts MariaDB if it is down, creates the database ctrpto and its user (the program's settings
# in src/App.config name them), and loads the schema files of this folder in name order.
set -euo pipefail
cd "$(dirname "$0")"
# The code names one table in several cases (Empresa, EMPRESA): table names are case-blind.
cnf=/etc/mysql/mariadb.conf.d/99-ctrpto.cnf
if [ ! -f $cnf ]; then
  printf '[mysqld]\nlower_case_table_names=1\n' > $cnf
  mysqladmin ping >/dev/null 2>&1 && { service mariadb restart >/dev/null 2>&1 || mysqladmin shutdown; }
fi
mysqladmin ping >/dev/null 2>&1 || { service mariadb start >/dev/null 2>&1 || (mysqld_safe >/dev/null 2>&1 &); }
for i in $(seq 1 30); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
mysql -e "DROP DATABASE IF EXISTS ctrpto; CREATE DATABASE ctrpto;
  CREATE USER IF NOT EXISTS 'ctrpto'@'127.0.0.1' IDENTIFIED BY 'ctrpto';
  CREATE USER IF NOT EXISTS 'ctrpto'@'localhost' IDENTIFIED BY 'ctrpto';
  GRANT ALL ON ctrpto.* TO 'ctrpto'@'127.0.0.1'; GRANT ALL ON ctrpto.* TO 'ctrpto'@'localhost';"
for f in *.sql; do [ -e "$f" ] && mysql ctrpto < "$f"; done
echo "src/db loaded into ctrpto"
