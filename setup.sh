#!/usr/bin/env bash
# Prepares this machine for building, running and testing the programs (Debian 12, as root):
# Mono and Xvfb, the local MariaDB on loopback with the user the programs and tests use.
set -euo pipefail
export DEBIAN_FRONTEND=noninteractive
pacchetti="mono-complete xvfb mariadb-server libsqlite3-0 sqlite3 gcc python3 cups printer-driver-cups-pdf"
mancanti=""
for p in $pacchetti; do dpkg -s "$p" >/dev/null 2>&1 || mancanti="$mancanti $p"; done
if [ -n "$mancanti" ]; then
  apt-get update -qq
  apt-get install -y -qq $mancanti >/dev/null
fi
# The printers' stand-in (BelneNix's labels): CUPS on localhost with the default PDF printer (jobs land in ~/PDF)
if ! lpstat -r 2>/dev/null | grep -q "^scheduler is running"; then
  (service cups start || /usr/sbin/cupsd) >/dev/null 2>&1 || true
  for i in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "^scheduler is running" && break; sleep 1; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null || true
lpadmin -d PDF 2>/dev/null || true
# MariaDB on 127.0.0.1 only
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /etc/mysql/mariadb.conf.d
  printf '[mysqld]\nbind-address=127.0.0.1\n' > /etc/mysql/mariadb.conf.d/99-loopback.cnf
  (service mariadb start || (mysqld_safe --user=mysql >/dev/null 2>&1 &)) >/dev/null 2>&1 || true
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysqladmin ping >/dev/null
# The user of the local MySQL settings (runs and tests create and drop their own databases)
mysql -e "CREATE USER IF NOT EXISTS 'belnenix'@'localhost' IDENTIFIED BY 'belnenix';
          CREATE USER IF NOT EXISTS 'belnenix'@'127.0.0.1' IDENTIFIED BY 'belnenix';
          GRANT ALL PRIVILEGES ON *.* TO 'belnenix'@'localhost' WITH GRANT OPTION;
          GRANT ALL PRIVILEGES ON *.* TO 'belnenix'@'127.0.0.1' WITH GRANT OPTION;
          FLUSH PRIVILEGES;"
# BelneNix: the stand-in for the vendor's users database (notices of the main window)
mysql < "$(dirname "$0")/stubs/MessaggiUtenti/crea-db.sql"
