#!/usr/bin/env bash
# Starts MariaDB on 127.0.0.1:3306 (data in /tmp/zenderel-db) unless one answers there, and makes
# the database zenderel with the program's schema (src/Helpers/ZendeRel.sql) and a user zenderel.
set -u
cd "$(dirname "$0")/.."
data=/tmp/zenderel-db
if ! mysqladmin --protocol=tcp -h 127.0.0.1 -P 3306 -u root ping >/dev/null 2>&1 && ! mysqladmin --protocol=tcp -h 127.0.0.1 -P 3306 -u zenderel ping >/dev/null 2>&1; then
  if [ ! -d "$data/mysql" ]; then
    mkdir -p "$data" && mysql_install_db --no-defaults --datadir="$data" --user=root --auth-root-authentication-method=normal >/dev/null 2>&1 || exit 1
  fi
  (mysqld_safe --no-defaults --datadir="$data" --socket="$data/mysqld.sock" --port=3306 --bind-address=127.0.0.1 --user=root --pid-file="$data/mysqld.pid" >/dev/null 2>&1 &)
  for i in $(seq 60); do mysqladmin --socket="$data/mysqld.sock" -u root ping >/dev/null 2>&1 && break; sleep 1; done
fi
sql="CREATE DATABASE IF NOT EXISTS zenderel;
CREATE USER IF NOT EXISTS 'zenderel'@'127.0.0.1';
CREATE USER IF NOT EXISTS 'zenderel'@'localhost';
GRANT ALL ON zenderel.* TO 'zenderel'@'127.0.0.1';
GRANT ALL ON zenderel.* TO 'zenderel'@'localhost';"
if [ -S "$data/mysqld.sock" ]; then
  mysql --socket="$data/mysqld.sock" -u root -e "$sql" || exit 1
fi
mysql --protocol=tcp -h 127.0.0.1 -P 3306 -u zenderel zenderel < src/Helpers/ZendeRel.sql
