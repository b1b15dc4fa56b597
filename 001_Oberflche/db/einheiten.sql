-- Einheiten: stands in for Einheiten.mdb (units, defaults, reference conditions, XML template)
DROP DATABASE IF EXISTS Einheiten;
CREATE DATABASE Einheiten CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Einheiten;
CREATE TABLE TAB_Bez (ID INT PRIMARY KEY, Tab_Bez_Prog VARCHAR(50), Tab_Bez_Ind VARCHAR(50));
INSERT INTO TAB_Bez VALUES (1,'EINH_Durchfl','EINH_Durchfl'),(2,'Tab_Vorgabewerte','Tab_Vorgabewerte'),(3,'EINH_Temp','EINH_Temp'),
(4,'EINH_Dichte','EINH_Dichte'),(5,'EINH_Viskos','EINH_Viskos'),(6,'EINH_Druck','EINH_Druck'),(7,'EINH_UeberDruck','EINH_UeberDruck'),
(8,'Bezugsgroessen','Bezugsgroessen'),(9,'xml_eingabe','xml_eingabe'),(10,'Einh_Strömunsgeschw','Einh_Stroemungsgeschw'),(11,'TAB_Genauigkeit','TAB_Genauigkeit');
CREATE TABLE Änderung (id INT PRIMARY KEY, Änderungsindex VARCHAR(20) NOT NULL, Datum DATE);
INSERT INTO Änderung VALUES (1,'E1','2026-12-14');
-- Faktor: flow unit -> l/h; Umrechnung 0 operating, 1 norm, 2 US standard, 3 mass (kg/h / density in kg/l)
CREATE TABLE EINH_Durchfl (ID INT PRIMARY KEY, Bezeichnung VARCHAR(20), Faktor DOUBLE, Umrechnung INT, Anz_format VARCHAR(20), Verwendung_MC INT);
INSERT INTO EINH_Durchfl VALUES (1,'l/h',1,0,'0.00',1),(2,'l/min',60,0,'0.000',1),(3,'m³/h',1000,0,'0.000',1),
(4,'Nl/h',1,1,'0.00',1),(5,'Nl/min',60,1,'0.000',1),(6,'Nm³/h',1000,1,'0.000',1),
(7,'SCFH',28.3168,2,'0.00',1),(8,'SCFM',1699.01,2,'0.000',1),(9,'kg/h',1,3,'0.000',1),(10,'g/h',0.001,3,'0.00',1);
-- Nr 1 gas, 2 liquid, 5 Fenberix gas, 6 Fenberix liquid; E_* are list indexes (table order)
CREATE TABLE Tab_Vorgabewerte (Nr INT PRIMARY KEY, Bezeichnung VARCHAR(50) NOT NULL, E_temp INT, E_visk INT, E_dichte INT, E_druck INT, E_ueber INT, E_Bezug INT, W_druck DOUBLE, W_temp DOUBLE, W_Qmax DOUBLE);
INSERT INTO Tab_Vorgabewerte VALUES (1,'Gas',0,0,1,0,1,0,1,20,10),(2,'Flüssigkeit',0,0,0,0,1,0,1,20,5),
(5,'Fenberix Gas',0,0,1,0,1,0,1.5,20,10),(6,'Fenberix Flüssigkeit',0,0,0,0,1,0,1,20,100);
CREATE TABLE EINH_Temp (ID INT PRIMARY KEY, Bezeichnung VARCHAR(10), Anz_format VARCHAR(20));
INSERT INTO EINH_Temp VALUES (1,'°C','0.0'),(2,'°F','0.0'),(3,'K','0.0');
-- Faktor: unit -> g/cm³
CREATE TABLE EINH_Dichte (ID INT PRIMARY KEY, Bezeichnung VARCHAR(20), Faktor DOUBLE, Anz_genauigkeit INT, Max_Stellenzahl INT);
INSERT INTO EINH_Dichte VALUES (1,'g/cm³',1,4,6),(2,'kg/m³',0.001,4,6),(3,'kg/l',1,4,6),(4,'lb/ft³',0.0160185,4,6);
-- Faktor: mPas per unit; Dynamisch=0 kinematic (divided by density)
CREATE TABLE EINH_Viskos (ID INT PRIMARY KEY, Bezeichnung VARCHAR(20), Faktor DOUBLE, Dynamisch BIT(1), Anz_genauigkeit INT, Max_Stellenzahl INT);
INSERT INTO EINH_Viskos VALUES (1,'mPas',1,1,4,6),(2,'Pas',1000,1,4,6),(3,'cP',1,1,4,6),(4,'mm²/s',1,0,4,6),(5,'cSt',1,0,4,6);
-- Faktor: unit -> bar
CREATE TABLE EINH_Druck (ID INT PRIMARY KEY, Bezeichnung VARCHAR(20), Faktor DOUBLE, Anz_genauigkeit INT, Max_Stellenzahl INT, Druckverl_Rmass BIT(1));
INSERT INTO EINH_Druck VALUES (1,'bar',1,4,6,0),(2,'mbar',0.001,4,6,1),(3,'kPa',0.01,4,6,0),(4,'MPa',10,4,6,0),(5,'psi',0.0689476,4,6,0);
-- UEDruck (bar) is added to the pressure: 1 absolute, 2 gauge, 3 vacuum
CREATE TABLE EINH_UeberDruck (ID INT PRIMARY KEY, Nr INT, Bezeichnung_D VARCHAR(20), Bezeichnung_E VARCHAR(20), Bezeichnung_F VARCHAR(20), UEDruck DOUBLE);
INSERT INTO EINH_UeberDruck VALUES (1,1,'abs.','abs.','abs.',0),(2,2,'über','gauge','rel.',1.013),(3,3,'unter','vacuum','vide',-1.013);
-- ID 1 operating, 2 mass, 3 norm (0 °C, 1.013 bar), 4 US standard (60 °F, 14.7 psi), 5 other gas standard (20 °C, 1.013 bar)
CREATE TABLE Bezugsgroessen (ID INT PRIMARY KEY, Nr_Einheit INT, Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Flüssigkeiten BIT(1), Fenberix_gas BIT(1), Temperatur DOUBLE, Druck DOUBLE);
INSERT INTO Bezugsgroessen VALUES (1,0,'Betriebszustand','operating conditions','conditions de service',1,1,0,0),
(2,3,'Massedurchfluss','mass flow','débit massique',1,1,0,0),(3,1,'Normzustand 0 °C, 1,013 bar','normal conditions 0 °C, 1.013 bar','conditions normales 0 °C, 1,013 bar',0,1,0,1.013),
(4,2,'Standardzustand 60 °F, 14,7 psi','standard conditions 60 °F, 14.7 psi','conditions standard 60 °F, 14,7 psi',0,0,15.56,1.01325),
(5,0,'Bezugszustand 20 °C, 1,013 bar','reference conditions 20 °C, 1.013 bar','conditions de référence 20 °C, 1,013 bar',0,0,20,1.013);
CREATE TABLE Einh_Stroemungsgeschw (ID INT PRIMARY KEY, Bezeichnung VARCHAR(20), Faktor DOUBLE);
INSERT INTO Einh_Stroemungsgeschw VALUES (1,'m/s',1),(2,'ft/s',0.3048);
CREATE TABLE TAB_Genauigkeit (ID INT PRIMARY KEY, Nr INT, Bezeichnung_D VARCHAR(40), Bezeichnung_E VARCHAR(40), Bezeichnung_F VARCHAR(40));
INSERT INTO TAB_Genauigkeit VALUES (1,1,'% v. Messwert','% of rate','% de la mesure'),(2,2,'% v. Endwert','% of full scale','% de la pleine échelle');
-- template row of the XML export: its column names are the XML element names
CREATE TABLE xml_eingabe (Language INT, Model_no INT, Model_ImageIndex INT, Unit_Reference_Conditions_ID INT, action INT, pressure_typ INT,
 Limit_Switch BIT(1), `Selection_with_ Controller` BIT(1), IB BIT(1), Gas BIT(1), mA BIT(1), Pneumatic BIT(1), LongDate DATETIME,
 DB_Version VARCHAR(100), Prog_Version VARCHAR(50), Model VARCHAR(50), Fluid_TXT VARCHAR(100), Fluid_Formula VARCHAR(50), Unit_Reference_Conditions VARCHAR(100),
 pressure_drop VARCHAR(50), Max_pressure VARCHAR(50), Cone_Type VARCHAR(50), SWK_material VARCHAR(100), Selection_Device VARCHAR(100), Selection_Controller VARCHAR(100),
 Selection_Nominal_Width VARCHAR(100), Selection_Connection_Size VARCHAR(100), Selection_model_version VARCHAR(100), Selection_Indicator VARCHAR(100),
 Selection_Housing VARCHAR(100), Selection_Power VARCHAR(100), Selection_Connection VARCHAR(100), Selection_Fitting VARCHAR(100), Selection_Scale_Style VARCHAR(100),
 Editor VARCHAR(100), Datasheet VARCHAR(100), Pos VARCHAR(50), Amount VARCHAR(50), T20ma VARCHAR(50), T20ma_Unit VARCHAR(50), MSCODE VARCHAR(255),
 Options VARCHAR(255), Options_TxT_BG VARCHAR(255), Options_TXT_B VARCHAR(255), `Z-Number` VARCHAR(100), Remarks VARCHAR(255),
 search VARCHAR(100), customerno VARCHAR(50), `Date` VARCHAR(30), `Time` VARCHAR(30), subPOS VARCHAR(20), TAG VARCHAR(100), HTag VARCHAR(100), ItemNo VARCHAR(50),
 Serial VARCHAR(50), Medium VARCHAR(100), Medium0 VARCHAR(100), Temperature VARCHAR(50), Temperature_Unit VARCHAR(20), Density VARCHAR(50), density_unit VARCHAR(20),
 density_ref VARCHAR(50), Viscosity VARCHAR(50), Viscosity_Unit VARCHAR(20), pressure VARCHAR(50), pressure_unit VARCHAR(20), pressure_typ_txt VARCHAR(20),
 reference_pressure VARCHAR(50), reference_temperature VARCHAR(50), MB_start VARCHAR(50), MB_end VARCHAR(50), MB_tick VARCHAR(50), Adjustment VARCHAR(50),
 QMAX VARCHAR(50), QMAX_Unit VARCHAR(20), SWK_index VARCHAR(50), Sizingmap VARCHAR(50));
INSERT INTO xml_eingabe (Language, Model_no, Model_ImageIndex, Limit_Switch, `Selection_with_ Controller`, IB, Gas, mA, Pneumatic) VALUES (0,0,0,0,0,0,1,0,0);
