#!/bin/bash
# Starts MariaDB on this machine (when it is not running) and loads the sample company.
set -e
cd "$(dirname "$0")"
if ! mysqladmin ping --silent &>/dev/null; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  [ -d /var/lib/mysql/mysql ] || mysql_install_db --user=mysql >/dev/null
  (mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 60); do mysqladmin ping --silent &>/dev/null && break; sleep 1; done
fi
mysql -uroot <<'SQL'
DROP DATABASE IF EXISTS erpsample;
CREATE DATABASE erpsample;
CREATE USER IF NOT EXISTS 'erp'@'127.0.0.1' IDENTIFIED BY 'erp';
GRANT ALL ON erpsample.* TO 'erp'@'127.0.0.1';
SQL
mysql -uroot erpsample < schema.sql
mysql -uroot erpsample < sample.sql
echo "MariaDB is up; database erpsample loaded."
