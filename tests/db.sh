#!/bin/sh
# Starts MariaDB on this machine where it isn't running, and loads NNS_MATE's schema and the
# sample data where they are not there yet.
set -e
cd "$(dirname "$0")/.."
if ! mariadb-admin ping >/dev/null 2>&1; then
    mkdir -p /run/mysqld
    chown mysql:mysql /run/mysqld
    (mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
    for i in $(seq 60); do mariadb-admin ping >/dev/null 2>&1 && break; sleep 1; done
fi
if ! mariadb -e "USE NNS_MATE" 2>/dev/null; then
    mariadb -e "CREATE DATABASE NNS_MATE CHARACTER SET utf8mb4;
        CREATE USER IF NOT EXISTS 'MATE'@'localhost' IDENTIFIED BY 'MATE';
        GRANT ALL ON NNS_MATE.* TO 'MATE'@'localhost';"
    (echo "SET sql_mode = ORACLE;"; cat src/NNS_MATE.sql tests/sample.sql) | mariadb NNS_MATE
fi
