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
