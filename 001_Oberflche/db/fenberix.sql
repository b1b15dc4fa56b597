-- Fenberix: stands in for Fenberix.mdb (models, material limits, messages of the Fenberix meters)
DROP DATABASE IF EXISTS Fenberix;
CREATE DATABASE Fenberix CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Fenberix;
CREATE TABLE TAB_Bez (ID INT PRIMARY KEY, Tab_Bez_Prog VARCHAR(50), Tab_Bez_Ind VARCHAR(50));
-- 9930055: the sizing workbook in the data folder (db), opened by the Excel buttons
INSERT INTO TAB_Bez VALUES (1,'Modelle','Modelle'),(2,'Modell_Werkst','Modell_Werkst'),(3,'Meldungen','Meldungen'),(4,'Grenzwerte','Grenzwerte'),(5,'9930055','Fenberix_Auslegung.csv');
CREATE TABLE Änderung (id INT PRIMARY KEY, Änderungsindex VARCHAR(20) NOT NULL, Datum DATE);
INSERT INTO Änderung VALUES (1,'F1','2026-12-14');
-- Innendurchmesser mm; Q_* kg/h; dichte g/cm³; V_max m/s; K pressure-loss factors; Nullpunkt kg/h; Genauigk_Dichte kg/m³; G_* %
CREATE TABLE Modelle (ID INT PRIMARY KEY, Modell VARCHAR(20) NOT NULL, Innendurchmesser DOUBLE NOT NULL, `Koeffizienten A` DOUBLE NOT NULL, `Koeffizienten B` DOUBLE NOT NULL,
 `Koeffizienten C` DOUBLE NOT NULL, Q_max DOUBLE NOT NULL, Q_nom DOUBLE NOT NULL, Q_min_G DOUBLE NOT NULL, Q_min_FL DOUBLE NOT NULL, min_dichte DOUBLE NOT NULL,
 max_dichte DOUBLE NOT NULL, V_max DOUBLE NOT NULL, `K (Wasser)` DOUBLE NOT NULL, `K (Gas)` DOUBLE NOT NULL, Nullpunkt DOUBLE NOT NULL, Genauigk_Dichte DOUBLE NOT NULL,
 G_Gas DOUBLE NOT NULL, G_FL DOUBLE NOT NULL, G_Anal DOUBLE NOT NULL);
INSERT INTO Modelle VALUES (1,'RC03',1.5,0,0.01,1,60,30,0.6,0.3,0.0005,2,50,0.004,0.004,0.003,0.5,0.5,0.1,0.01),
(2,'RC06',3,0,0.01,1,400,200,4,2,0.0005,2,50,0.004,0.004,0.02,0.5,0.5,0.1,0.01),
(3,'RC10',6,0,0.01,1,1500,800,15,8,0.0005,2,50,0.004,0.004,0.08,0.5,0.5,0.1,0.01),
(4,'RC15',12,0,0.01,1,6000,3000,60,30,0.0005,2,50,0.004,0.004,0.3,0.5,0.5,0.1,0.01),
(5,'RC25',24,0,0.4,40,25000,12000,250,120,0.0005,2,50,0.004,0.004,1.2,0.5,0.5,0.1,0.01),
(6,'RC50',48,0,0.4,40,100000,50000,1000,500,0.0005,2,50,0.004,0.004,5,0.5,0.5,0.1,0.01);
-- °C and bar per model
CREATE TABLE Modell_Werkst (ID INT PRIMARY KEY, Modell VARCHAR(20), min_temp DOUBLE, max_temp DOUBLE, `untere Stand_Temp` DOUBLE, `obere Stand_Temp` DOUBLE, max_HT_Temp DOUBLE, max_Druck DOUBLE);
INSERT INTO Modell_Werkst VALUES (1,'RC03',-50,150,-50,100,230,100),(2,'RC06',-50,150,-50,100,230,100),(3,'RC10',-50,150,-50,100,230,100),
(4,'RC15',-50,150,-50,100,230,100),(5,'RC25',-50,150,-50,100,230,63),(6,'RC50',-50,150,-50,100,230,40);
CREATE TABLE Meldungen (Nr_meldung INT PRIMARY KEY, Text_D VARCHAR(255), Text_E VARCHAR(255), Text_F VARCHAR(255));
INSERT INTO Meldungen VALUES (4,'Temperatur über dem Standardbereich','temperature above the standard range','température au-dessus de la plage standard'),
(5,'Hochtemperaturausführung nötig','high-temperature version needed','version haute température nécessaire'),
(6,'Temperatur über #1 °C','temperature above #1 °C','température au-dessus de #1 °C'),(7,'Temperatur unter #1 °C','temperature below #1 °C','température en dessous de #1 °C'),
(8,'Durchfluss unter dem Minimum','flow below the minimum','débit sous le minimum'),(9,'Durchfluss über dem Maximum','flow above the maximum','débit au-dessus du maximum'),
(10,'Strömungsgeschwindigkeit zu hoch','flow velocity too high','vitesse d''écoulement trop élevée'),(11,'Druckverlust größer als der Betriebsdruck','pressure loss above the operating pressure','perte de charge supérieure à la pression de service'),
(12,'Viskosität zu hoch','viscosity too high','viscosité trop élevée'),(13,'Viskosität außerhalb #1 bis #2 mPas','viscosity outside #1 to #2 mPas','viscosité hors de #1 à #2 mPas'),
(14,'Dichte außerhalb #1 bis #2 g/cm³','density outside #1 to #2 g/cm³','masse volumique hors de #1 à #2 g/cm³'),
(16,'Kavitationsgefahr: Druck zu nah am Dampfdruck','cavitation risk: pressure too close to vapour pressure','risque de cavitation : pression trop proche de la pression de vapeur');
-- limits per phase: density g/cm³, viscosity mPas
CREATE TABLE Grenzwerte (ID INT PRIMARY KEY, Grenzwert VARCHAR(20), GAS DOUBLE, FL DOUBLE);
INSERT INTO Grenzwerte VALUES (1,'Dichte_min',0.0005,0.3),(2,'Dichte_max',0.5,2),(3,'Visk_min',0.005,0.1),(4,'Visk_max',0.1,1000),(5,'Visk_pruefung',0,1000);
