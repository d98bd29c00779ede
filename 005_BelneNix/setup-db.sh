#!/bin/sh
# BelneNix database setup: on the local MariaDB (loopback), the user and the two empty databases of
# one company, <name>_dati and <name>_file. BelneNix creates its tables itself at the first access
# (F_SelezioneDatabase -> F_CreazioneAggiornamentoDBMySql). In BelneNix: "Database locale",
# "Elenco ..." to add <name>, server localhost, port 3306, the user and password below.
# A cloud account is the same: <account>_dati / <account>_file with user <account> and the account
# password, on the server of the IPServerCloud setting (BelneNix.exe.config).
# usage: sh 005_BelneNix/setup-db.sh [name] [user] [password]   (defaults: azienda1 belnenix belnenix)
set -e
NOME=${1:-azienda1}
UTENTE=${2:-belnenix}
PASSWORD=${3:-belnenix}

if ! mysqladmin ping --silent 2>/dev/null; then
    service mariadb start >/dev/null 2>&1 || (mysqld_safe --user=mysql >/dev/null 2>&1 &)
    for i in $(seq 1 30); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
fi

mysql -u root <<SQL
CREATE DATABASE IF NOT EXISTS \`${NOME}_dati\`;
CREATE DATABASE IF NOT EXISTS \`${NOME}_file\`;
CREATE USER IF NOT EXISTS '${UTENTE}'@'localhost' IDENTIFIED BY '${PASSWORD}';
CREATE USER IF NOT EXISTS '${UTENTE}'@'127.0.0.1' IDENTIFIED BY '${PASSWORD}';
GRANT ALL PRIVILEGES ON \`${NOME}_dati\`.* TO '${UTENTE}'@'localhost', '${UTENTE}'@'127.0.0.1';
GRANT ALL PRIVILEGES ON \`${NOME}_file\`.* TO '${UTENTE}'@'localhost', '${UTENTE}'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL
# The vendor's users database (notices shown by the main window): stand-in on the same MariaDB
mysql -u root < "$(dirname "$0")/../stubs/MessaggiUtenti/crea-db.sql"
echo "BelneNix databases ${NOME}_dati and ${NOME}_file ready for user ${UTENTE}"
