#!/usr/bin/env bash
# Installs what the three programs need (Debian packages), starts MariaDB, creates the CAT
# database with its own user, loads its schema, writes the system DSN schelper2 and installs the
# stand-ins of the Windows programs that the code opens. It can run again.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
export DEBIAN_FRONTEND=noninteractive
packages="mono-complete mono-4.0-service xvfb xauth unixodbc odbc-mariadb mariadb-server x11-apps x11-utils xdotool imagemagick"
if ! dpkg -s $packages >/dev/null 2>&1; then
    apt-get update -q
    apt-get install -y -q $packages
fi

# MariaDB, with table names that are not case-sensitive (the code writes EventLog and eventlog).
conf=/etc/mysql/mariadb.conf.d/60-cat.cnf
if [ ! -f "$conf" ]; then
    printf '[mysqld]\nlower_case_table_names=1\n' > "$conf"
    service mariadb stop >/dev/null 2>&1 || true
fi
if ! mariadb-admin ping >/dev/null 2>&1; then
    service mariadb start
fi
# The CAT database behind the DSN schelper2 (Globals.DefDSN), and CATTEST behind cattest, which
# the tests use and empty. A DSN is listed only with a Description.
touch /etc/odbc.ini
for pair in CAT:schelper2 CATTEST:cattest; do
    db=${pair%%:*} dsn=${pair##*:}
    mariadb -e "CREATE DATABASE IF NOT EXISTS $db;
CREATE USER IF NOT EXISTS 'cat'@'localhost' IDENTIFIED BY 'cat-db-pass';
GRANT ALL PRIVILEGES ON $db.* TO 'cat'@'localhost';"
    mariadb "$db" < "$here/001_CATServerMSV1/db/schema.sql"
    awk -v name="[$dsn]" '/^\[/{skip=($0==name)} !skip' /etc/odbc.ini > /etc/odbc.ini.new
    printf '[%s]\nDescription = CAT database %s\nDriver      = MariaDB Unicode\nServer      = localhost\nSocket      = /run/mysqld/mysqld.sock\nDatabase    = %s\nUser        = cat\nPassword    = cat-db-pass\n\n' "$dsn" "$db" "$db" >> /etc/odbc.ini.new
    mv /etc/odbc.ini.new /etc/odbc.ini
done

# Stand-ins of the Windows programs that the code starts: the ODBC administrator at the path the
# code names (C:\WINDOWS\system32, as Mono maps it) and write.exe on the PATH.
install -D -m 755 "$here/stubs/WindowsPrograms/odbcad32.exe" /WINDOWS/system32/odbcad32.exe
install -D -m 755 "$here/stubs/WindowsPrograms/write.exe" /usr/local/bin/write.exe
