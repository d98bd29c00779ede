-- Stand-in for the vendor's users database (DBUtenti, MySQL): the notices the vendor addresses to one
-- customer (PIva) or to all (PIva empty), which BelneNix's main window shows 5 s after it opens
-- (F_PrimoAvvio.ControllaPresenzaMessaggiPerUtente; Bloccante = 1 ends the program after the notice),
-- and the query tool's programmer password (F_Query.LeggiPasswordWeb). The tables exist only on the
-- vendor server: these are the columns BelneNix reads. Run on the local MariaDB (005_BelneNix/setup-db.sh
-- does it):  mysql -u root < stubs/MessaggiUtenti/crea-db.sql
-- BelneNix reaches it through the setting StringaConnessioneDBUtenti (bin/BelneNix.exe.config),
--   Server=127.0.0.1;Database=DBUtenti;Uid=belnenix;Pwd=belnenix;
-- A notice for everyone, e.g.:
--   INSERT INTO DBUtenti.TabellaMessaggiUtenti (PIva, Titolo, LinkTitolo, Messaggio) VALUES ('', 'Novità', 'http://127.0.0.1/', 'Testo');
CREATE DATABASE IF NOT EXISTS DBUtenti;
USE DBUtenti;
CREATE TABLE IF NOT EXISTS TabellaMessaggiUtenti (
  Indice INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  PIva VARCHAR(255),
  Titolo VARCHAR(255) NOT NULL DEFAULT '',
  LinkTitolo VARCHAR(255) NOT NULL DEFAULT '',
  Messaggio MEDIUMTEXT NOT NULL,
  ScadenzaMessaggio DATE NULL,
  Bloccante INT NOT NULL DEFAULT 0,
  KEY PIva (PIva)
);
CREATE TABLE IF NOT EXISTS TabellaConfigurazioni (
  ID INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  PasswordQueryProgrammatore VARCHAR(255)
);
CREATE USER IF NOT EXISTS 'belnenix'@'localhost' IDENTIFIED BY 'belnenix';
CREATE USER IF NOT EXISTS 'belnenix'@'127.0.0.1' IDENTIFIED BY 'belnenix';
GRANT SELECT ON DBUtenti.* TO 'belnenix'@'localhost', 'belnenix'@'127.0.0.1';
FLUSH PRIVILEGES;
