#!/bin/sh
# Installs MariaDB if missing and starts it with the settings MySql.Data 6.9.5 needs, then creates
# torsaLor's database and user (App.config's talraTroEntities) and loads the schema. Run as root;
# running it again keeps the tables and their rows.
set -e
cd "$(dirname "$0")"
if ! command -v mariadbd >/dev/null 2>&1; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq
  apt-get install -y -qq mariadb-server >/dev/null
fi
# MySql.Data 6.9.x needs no NULL ids in SHOW COLLATION, and utf8mb4 (not utf8mb3) text columns
cat > /etc/mysql/mariadb.conf.d/99-talratro.cnf <<'CNF'
[mysqld]
old_mode = NO_NULL_COLLATION_IDS
character-set-server = utf8mb4
collation-server = utf8mb4_general_ci
CNF
# a server already running without these settings is restarted
if mariadb-admin ping --silent >/dev/null 2>&1 &&
   ! mariadb -uroot -Nse 'SELECT @@old_mode' | grep -q NO_NULL_COLLATION_IDS; then
  mariadb-admin -uroot shutdown
fi
if ! mariadb-admin ping --silent >/dev/null 2>&1; then
  # where there is no service manager (a bare container), mysqld_safe starts it
  if ! service mariadb start >/dev/null 2>&1; then
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
    (mysqld_safe >/dev/null 2>&1 &)
  fi
fi
i=0; until mariadb-admin ping --silent >/dev/null 2>&1; do i=$((i+1)); [ $i -gt 60 ] && exit 1; sleep 0.5; done
mariadb -uroot <<'SQL'
CREATE DATABASE IF NOT EXISTS talratro CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'talratro'@'localhost' IDENTIFIED BY 'talratro';
CREATE USER IF NOT EXISTS 'talratro'@'127.0.0.1' IDENTIFIED BY 'talratro';
GRANT ALL PRIVILEGES ON talratro.* TO 'talratro'@'localhost';
GRANT ALL PRIVILEGES ON talratro.* TO 'talratro'@'127.0.0.1';
SQL
mariadb -h127.0.0.1 -utalratro -ptalratro talratro < src/talraTroModel/talraTroModel.sql
echo "MariaDB is up: database talratro, user talratro"
