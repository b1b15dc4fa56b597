-- Kalibrier_db: stands in for the Kalibrierhaus SQL Server (SETUP.Servername=127.0.0.1, SETUP.UserName=kalibrier, empty password)
DROP DATABASE IF EXISTS Kalibrier_db;
CREATE DATABASE Kalibrier_db CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Kalibrier_db;
CREATE TABLE uebergabe_V (ID INT AUTO_INCREMENT PRIMARY KEY, suchfeld VARCHAR(50), Kundennr VARCHAR(50), Komnummer VARCHAR(50), POS VARCHAR(20), UPOS VARCHAR(10),
 TAG2 VARCHAR(100), F1 VARCHAR(100), ItemNr VARCHAR(50), Serial VARCHAR(50), MSCODE1 VARCHAR(255), MSCODE2 VARCHAR(255), Bemerkung VARCHAR(255), Medium VARCHAR(100),
 Medium0 VARCHAR(50), Temperatur_Einh VARCHAR(20), Dichte_einh VARCHAR(20), Viskos_einh VARCHAR(20), Druck_einh VARCHAR(20), Druck_typ_txt VARCHAR(20), Einheit VARCHAR(20),
 SWK_index VARCHAR(50), Kennfeld VARCHAR(20), Datum VARCHAR(30), Zeit VARCHAR(30), Temperatur DOUBLE, Dichte DOUBLE, Dichte_IN DOUBLE, Viskos DOUBLE, Druck DOUBLE,
 Bezugs_druck DOUBLE, Bezugs_temp DOUBLE, MB_von DOUBLE, MB_bis DOUBLE, MB_teilung DOUBLE, MB_MAX DOUBLE, Abgleich VARCHAR(50), Druck_typ INT,
 IB BIT(1), USA BIT(1), Gas BIT(1), mA BIT(1), Pneumatik BIT(1), Freigabe INT DEFAULT 0, Aktion INT, Bearbeiter_Datum VARCHAR(30), Bearbeiter_Zeit VARCHAR(30), Bearbeiter VARCHAR(50));
