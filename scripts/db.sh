#!/usr/bin/env bash
# Starts MariaDB on this machine when it is not up, then loads src/schema.sql into it.
set -e
cd "$(dirname "$0")/.."
if ! mysqladmin ping --silent 2>/dev/null; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mariadbd --user=mysql >/tmp/mariadbd.log 2>&1 &)
  for _ in $(seq 60); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
fi
mysql < src/schema.sql
mysql < stubs/SGD/sgd.sql
