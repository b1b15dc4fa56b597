-- User: stands in for User.mdb (saved calculations)
DROP DATABASE IF EXISTS User;
CREATE DATABASE User CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE User;
CREATE TABLE TAB_Berechnung (ID INT AUTO_INCREMENT PRIMARY KEY, Suche VARCHAR(100), Datum VARCHAR(30),
 DBE_MSCODE VARCHAR(255), DBE_Bearbeiter VARCHAR(100), DBE_Datenblatt VARCHAR(100), DBE_Pos VARCHAR(50), DBE_Stück VARCHAR(50), DBE_Optionen VARCHAR(255),
 DBE_OPT_BG VARCHAR(255), DBE_OPT_B0B1 VARCHAR(255), DBE_Z_Nummer VARCHAR(100), DBE_Bemerkung VARCHAR(255), DBE_20mA VARCHAR(50), DBE_20mA_Einheit VARCHAR(20),
 DBE_20mA_visible BIT(1), DBE_Grenzwert DOUBLE, DBE_Grenzwert2 DOUBLE, DBE_Kunde VARCHAR(100), DBE_tag VARCHAR(100), DBE_Max_Druck VARCHAR(50),
 Anzeige_Maxdruck_eff VARCHAR(50), DBL_Überschrift VARCHAR(255), Error_Memory_Meldungen VARCHAR(255), Error_Memory_Meldungen2 VARCHAR(255), Error_Memory_Meldungen3 VARCHAR(255),
 DRP_Berechnung_SKAW DOUBLE, DRP_Berechnung_SKEW DOUBLE, DRP_Berechnung_Teiler DOUBLE, DRP_Berechnung_Druckverlust DOUBLE,
 DRP_Eingabe_Messstoff_Gas BIT(1), DRP_Eingabe_Dichte DOUBLE, DRP_Eingabe_Dichte_IN DOUBLE, DRP_Eingabe_Dichte_rel DOUBLE, DRP_Eingabe_Dichte_Einheit VARCHAR(20),
 DRP_Eingabe_Messstoff_TXT VARCHAR(100), DRP_Eingabe_Messstoff_Formel VARCHAR(50), DRP_Eingabe_Viskosität_Einheit VARCHAR(20), DRP_Eingabe_Viskosität DOUBLE,
 DRP_Eingabe_Temperatur DOUBLE, DRP_Eingabe_Temperatur_Einheit VARCHAR(20), DRP_Eingabe_Druck DOUBLE, DRP_Eingabe_Druck_Einheit VARCHAR(20), DRP_Eingabe_Druck_ÜD VARCHAR(20),
 DRP_Eingabe_Qmax DOUBLE, DRP_Eingabe_Qmax_Einheit VARCHAR(20), DRP_Eingabe_Bezugsgrösse_TXT VARCHAR(100), DRP_Eingabe_Bezug_ID INT, DRP_Eingabe_Bezugs_nr_id INT,
 DRP_Eingabe_Modell_Image_index INT, DRP_Eingabe_Modell_ToolTippText VARCHAR(255), DRP_Eingabe_Medium_Hand BIT(1), DRP_Eingabe_Medium_Sat_Dampfdruck DOUBLE,
 DRP_Eingabe_Medium_Krit_Temp DOUBLE, DRP_Eingabe_Auswahl_Anzeigeteil_Code VARCHAR(20), DRP_Eingabe_DBE_20mA_visible BIT(1), DRP_Eingabe_Modell_code VARCHAR(50));
-- One example calculation: the program numbers a new row max(ID)+1 before the server does (no identity read back), so IDs start from a stored row
INSERT INTO TAB_Berechnung (ID, Suche, Datum, DBE_MSCODE, DBE_Bearbeiter, DBE_Datenblatt, DBE_Pos, DBE_Stück, DBE_Optionen, DBE_OPT_BG, DBE_OPT_B0B1, DBE_Z_Nummer, DBE_Bemerkung, DBE_20mA, DBE_20mA_Einheit,
 DBE_20mA_visible, DBE_Grenzwert, DBE_Grenzwert2, DBE_Kunde, DBE_tag, DBE_Max_Druck, Anzeige_Maxdruck_eff, DBL_Überschrift, Error_Memory_Meldungen, Error_Memory_Meldungen2, Error_Memory_Meldungen3,
 DRP_Berechnung_SKAW, DRP_Berechnung_SKEW, DRP_Berechnung_Teiler, DRP_Berechnung_Druckverlust, DRP_Eingabe_Messstoff_Gas, DRP_Eingabe_Dichte, DRP_Eingabe_Dichte_IN, DRP_Eingabe_Dichte_rel,
 DRP_Eingabe_Dichte_Einheit, DRP_Eingabe_Messstoff_TXT, DRP_Eingabe_Messstoff_Formel, DRP_Eingabe_Viskosität_Einheit, DRP_Eingabe_Viskosität, DRP_Eingabe_Temperatur, DRP_Eingabe_Temperatur_Einheit,
 DRP_Eingabe_Druck, DRP_Eingabe_Druck_Einheit, DRP_Eingabe_Druck_ÜD, DRP_Eingabe_Qmax, DRP_Eingabe_Qmax_Einheit, DRP_Eingabe_Bezugsgrösse_TXT, DRP_Eingabe_Bezug_ID, DRP_Eingabe_Bezugs_nr_id,
 DRP_Eingabe_Modell_Image_index, DRP_Eingabe_Modell_ToolTippText, DRP_Eingabe_Medium_Hand, DRP_Eingabe_Medium_Sat_Dampfdruck, DRP_Eingabe_Medium_Krit_Temp, DRP_Eingabe_Auswahl_Anzeigeteil_Code,
 DRP_Eingabe_DBE_20mA_visible, DRP_Eingabe_Modell_code) VALUES
(1,'Beispiel','12/14/2026','RAMC15M1M1G','','','','','','','','','','','',0,0,0,'','','40 bar','40 bar','',' ',' ',' ',900,4800,200,30,1,2.569,1.293,1.293,
 'kg/m³','Luft','-','mPas',0.0172,20,'°C',1,'bar','über',4000,'l/h','Betriebszustand',0,0,7,'RAMC',0,1000,-140,'',0,'RAMC15M1M1G');
