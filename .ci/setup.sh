#!/usr/bin/env bash
# Installs and starts what the programs and the tests need on Debian (Mono, Xvfb, MariaDB), then
# creates the database intrasell_daten_2 and its local user. Safe to run again.
set -euo pipefail
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v mariadbd >/dev/null; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xauth mariadb-server >/dev/null
fi
# The code names its tables in mixed case (buchVorgang, ofAdressen, grArtikel).
printf '[mysqld]\nlower_case_table_names=1\nbind-address=127.0.0.1,::1\n' > /etc/mysql/mariadb.conf.d/90-intrasell.cnf
service mariadb restart >/dev/null
mysql -uroot <<'SQL'
CREATE DATABASE IF NOT EXISTS intrasell_daten_2;
CREATE USER IF NOT EXISTS 'intrasell'@'localhost' IDENTIFIED BY 'intrasell';
GRANT ALL PRIVILEGES ON *.* TO 'intrasell'@'localhost';
-- The EF demo logs in as root with this password; the socket login stays as well.
ALTER USER 'root'@'localhost' IDENTIFIED VIA unix_socket OR mysql_native_password USING PASSWORD('<password>');
FLUSH PRIVILEGES;
SQL
# The schema, as the programs create it at start; the EF demo (002) does not create it itself.
mysql -uroot intrasell_daten_2 < "$(dirname "$0")/../004_IntraSellDLL/src/sql/001_tables.sql"
