#!/usr/bin/env bash
# Gets this machine ready to run Income Tracker: installs the Debian packages it needs when they
# are missing, starts MariaDB and Xvfb when they are not running, and loads the schema and the
# database user. Source it: it exports DISPLAY and INCOME_TRACKER_CONNECTION.
set -e
root=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
packages="mono-complete xvfb xdotool mariadb-server"
missing=""
for p in $packages; do
    dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $missing
fi
if ! mysqladmin -uroot status >/dev/null 2>&1; then
    mkdir -p /run/mysqld
    chown mysql:mysql /run/mysqld 2>/dev/null || true
    (mysqld_safe >/dev/null 2>&1 &)
    for _ in $(seq 60); do
        mysqladmin -uroot status >/dev/null 2>&1 && break
        sleep 1
    done
fi
mysql -uroot < "$root/src/schema.sql"
mysql -uroot -e "CREATE USER IF NOT EXISTS 'incometracker'@'127.0.0.1' IDENTIFIED BY 'incometracker';
GRANT ALL ON incometracker_db.* TO 'incometracker'@'127.0.0.1';
GRANT ALL ON incometracker_test.* TO 'incometracker'@'127.0.0.1';"
export INCOME_TRACKER_CONNECTION="Server=127.0.0.1;Port=3306;User ID=incometracker;Password=incometracker;Database=incometracker_db"
if [ -z "${DISPLAY:-}" ]; then
    export DISPLAY=:99
fi
if ! xdotool getdisplaygeometry >/dev/null 2>&1; then
    (Xvfb "$DISPLAY" -screen 0 1280x1024x24 >/dev/null 2>&1 &)
    for _ in $(seq 30); do
        xdotool getdisplaygeometry >/dev/null 2>&1 && break
        sleep 0.5
    done
fi
