#!/bin/sh
# Starts the local MariaDB server (Debian package) on 127.0.0.1:3306 if it is not running,
# creates the program's database user telte/telte and loads every src/db/*.sql in name order.
# Safe to run more than once.
set -e

DIR=$(cd "$(dirname "$0")" && pwd)
DB_USER=telte
DB_PASS=telte

if [ "$(id -u)" -ne 0 ] && command -v sudo >/dev/null 2>&1; then SUDO=sudo; else SUDO=; fi

alive() {
    $SUDO mysqladmin --protocol=socket ping >/dev/null 2>&1 ||
        mysqladmin -h 127.0.0.1 -P 3306 -u "$DB_USER" -p"$DB_PASS" ping >/dev/null 2>&1
}

wait_alive() {
    i=0
    while [ $i -lt 60 ]; do
        alive && return 0
        sleep 1
        i=$((i + 1))
    done
    return 1
}

if ! alive; then
    echo "setup-db: starting MariaDB"
    if ! { $SUDO service mariadb start >/dev/null 2>&1 && wait_alive; }; then
        # No init system (container): start the server by hand.
        $SUDO mkdir -p /run/mysqld
        $SUDO chown mysql:mysql /run/mysqld 2>/dev/null || true
        if [ ! -d /var/lib/mysql/mysql ]; then
            $SUDO mariadb-install-db --user=mysql --datadir=/var/lib/mysql >/dev/null
        fi
        $SUDO sh -c 'nohup mysqld_safe --user=mysql --bind-address=127.0.0.1 --port=3306 >/dev/null 2>&1 &'
        wait_alive || { echo "setup-db: MariaDB did not answer" >&2; exit 1; }
    fi
fi

# Administrative client: root through the socket; once telte exists, telte over TCP works too.
if $SUDO mysql --protocol=socket -u root -e 'SELECT 1' >/dev/null 2>&1; then
    ADMIN="$SUDO mysql --protocol=socket -u root"
else
    ADMIN="mysql -h 127.0.0.1 -P 3306 -u $DB_USER -p$DB_PASS"
fi

$ADMIN <<SQL
CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASS';
ALTER USER '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS';
ALTER USER '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$DB_PASS';
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'127.0.0.1' WITH GRANT OPTION;
FLUSH PRIVILEGES;
SQL

for f in "$DIR"/*.sql; do
    [ -e "$f" ] || continue
    echo "setup-db: loading $(basename "$f")"
    $ADMIN --default-character-set=utf8mb4 < "$f"
done

mysql -h 127.0.0.1 -P 3306 -u "$DB_USER" -p"$DB_PASS" -e 'SELECT 1' >/dev/null
echo "setup-db: MariaDB ready on 127.0.0.1:3306 (user $DB_USER)"
