-- Stand-in for the vendor's repair-status database (DBGestioneInterventi, MySQL) where BelneNix
-- publishes the state of each workshop repair (F_SchedaAssistenza.AggiornaStatoRiparazioneOnLine /
-- CancellaStatoRiparazioneOnLine, setting StringaConnessioneDBGestioneInterventi) and the public
-- status page reads it back by IdWeb. The table exists only on the vendor server: these are the
-- columns BelneNix writes. Run on the local MariaDB:
--   mysql -u root < stubs/GestioneInterventi/crea-db.sql
-- then set StringaConnessioneDBGestioneInterventi in bin/BelneNix.exe.config to
--   Server=127.0.0.1;Database=DBGestioneInterventi;Uid=belnenix;Pwd=belnenix;
CREATE DATABASE IF NOT EXISTS DBGestioneInterventi;
USE DBGestioneInterventi;
CREATE TABLE IF NOT EXISTS TabellaRiparazioni (
  Indice INT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY,
  DataPubblicazione DATETIME,
  DataAggiornamento DATETIME,
  CodiceLicenza VARCHAR(255),
  PartitaIva VARCHAR(255),
  IdWeb VARCHAR(255),
  IndiceSchedaRiparazione INT,
  DescrizioneArticolo VARCHAR(255),
  RiparazioneEffettuata MEDIUMTEXT,
  StatoRiparazione VARCHAR(255),
  RagioneSociale VARCHAR(255),
  Indirizzo VARCHAR(255),
  Cap VARCHAR(255),
  Comune VARCHAR(255),
  Provincia VARCHAR(255),
  Riga1 VARCHAR(255),
  Riga2 VARCHAR(255),
  Riga3 VARCHAR(255),
  Email VARCHAR(255),
  InviaEmail INT,
  ColoraStatoVerde INT,
  NomeDatabase VARCHAR(255),
  KEY IdWeb (IdWeb),
  KEY Scheda (PartitaIva, NomeDatabase, IndiceSchedaRiparazione)
);
CREATE USER IF NOT EXISTS 'belnenix'@'localhost' IDENTIFIED BY 'belnenix';
CREATE USER IF NOT EXISTS 'belnenix'@'127.0.0.1' IDENTIFIED BY 'belnenix';
GRANT ALL PRIVILEGES ON DBGestioneInterventi.* TO 'belnenix'@'localhost', 'belnenix'@'127.0.0.1';
FLUSH PRIVILEGES;
