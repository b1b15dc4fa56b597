-- rotameter: stands in for rotameter.mdb (setup, texts, messages, device data of the variable area flow meters)
-- Tab_Bez_Ind of the JOIN tables are the placeholder names of the given SQL (MR_SWK_Komb_A, SWK_A, ...), so its
-- name replacement keeps the text as written; the model tables are found by their TAB_Bez ID (= Modelle 1_/2_nr_Tab_bez).
DROP DATABASE IF EXISTS rotameter;
CREATE DATABASE rotameter CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE rotameter;
CREATE TABLE TAB_Bez (ID INT PRIMARY KEY, Tab_Bez_Prog VARCHAR(50), Tab_Bez_Ind VARCHAR(50));
INSERT INTO TAB_Bez VALUES
(1,'MR_SWK_Komb','MR_SWK_Komb_A'),
(2,'messrohre','Messrohre_A'),
(3,'Werkstoff','Werkstoff_A'),
(4,'SWK','SWK_A'),
(5,'Messr_typ','Messr_Typ_A'),
(6,'SCREEN','SCREEN'),
(7,'OPt_Regler','OPt_Regler'),
(8,'Meldungen','Meldungen'),
(9,'Modelle','Modelle'),
(10,'Grenzwerte','Grenzwerte'),
(11,'Modell_MC_Tab_1','Modell_MC_Tab_1_A'),
(12,'Modell_MC_GM_Tab_2','Modell_MC_GM_Tab_2'),
(13,'Modell_KD_Tab_1','Modell_KD_Tab_1_A'),
(14,'Modell_KD_Tab_2','Modell_KD_Tab_2'),
(15,'Modell_GL','Modell_GL'),
(16,'Modell_GK','Modell_GK'),
(17,'Modell_GH','Modell_GH'),
(18,'Modell_GG','Modell_GG'),
(19,'Modell_QN','Modell_QN'),
(20,'Modell_GR','Modell_GR_A'),
(21,'Ausw_gas','Ausw_gas'),
(22,'Ausw_fl','Ausw_fl'),
(23,'MB_Messstoff','MB_Messstoff'),
(24,'Nennweite','Nennweite'),
(25,'Prozessanschl','Prozessanschl'),
(26,'Anzeigeteil','Anzeigeteil'),
(27,'Gehaeuse','Gehaeuse'),
(28,'Geraeteausf','Geraeteausf'),
(29,'Hilfsenerg_Ausg','Hilfsenerg_Ausg'),
(30,'KL01','KL01'),
(31,'KN03','KN03'),
(32,'KN04','KN04'),
(33,'KN05','KN05'),
(34,'KN06','KN06'),
(35,'KN07','KN07'),
(36,'KN08','KN08'),
(37,'KN09','KN09'),
(38,'Einh_Mess_Umf','Einh_Mess_Umf'),
(39,'Skalenbereich','Skalenbereich'),
(40,'Skalenausf','Skalenausf'),
(41,'Sprache','Sprache');
CREATE TABLE Änderung (id INT PRIMARY KEY, Änderungsindex VARCHAR(20) NOT NULL, Datum DATE);
INSERT INTO Änderung VALUES (1,'R1','2026-12-14');
-- Starttyp 1 rotameter only, 2 Fenberix only, other values both
CREATE TABLE SETUP (ID INT PRIMARY KEY, Starttyp INT NOT NULL, Fenberix_full BIT(1) NOT NULL, kalibrierhaus BIT(1) NOT NULL, Servername VARCHAR(50), UserName VARCHAR(50) NOT NULL, UserPW VARCHAR(50));
INSERT INTO SETUP VALUES (1,0,1,0,NULL,'kalibrier',NULL);
CREATE TABLE SCREEN (DPI INT PRIMARY KEY, TAB_EIN_y INT, TAB_EIN_x INT, TAB_AUS_y INT, TAB_AUS_x INT, FENBERIX_Y INT, FENBERIX_x INT, MASSINFO_y INT, MASSINFO_x INT,
 BILD_y INT, BILD_x INT, ROTA_y INT, ROTA_x INT, Button_h INT, max_x INT, max_y INT);
-- ROTA: the open-order picture (PictureBox3) left above the input panel, clear of the load panel
INSERT INTO SCREEN VALUES (96,184,80,184,512,184,80,76,64,184,512,100,0,64,1024,768),(120,230,100,230,640,230,100,95,80,230,640,100,0,80,1280,960),
(800,150,64,150,420,150,64,60,50,150,420,100,0,52,800,600);
-- ID 1, 2 pre-pressure controllers, 3, 4 back-pressure controllers
CREATE TABLE OPt_Regler (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Flüssigkeit BIT(1), Max_druck DOUBLE, Max_temp DOUBLE);
INSERT INTO OPt_Regler VALUES (1,'RV1','Vordruckregler Gas','upstream controller gas','régulateur amont gaz',0,10,100),
(2,'RV2','Vordruckregler Flüssigkeit','upstream controller liquid','régulateur amont liquide',1,10,100),
(3,'RG1','Gegendruckregler Gas','back-pressure controller gas','régulateur aval gaz',0,10,100),
(4,'RG2','Gegendruckregler Flüssigkeit','back-pressure controller liquid','régulateur aval liquide',1,10,100);
-- Grenz_temp, min_temp, max_temp °C; max_druck bar (gauge)
CREATE TABLE Modelle (ID INT PRIMARY KEY, Modell VARCHAR(10) UNIQUE, Anz_Grenzw INT NOT NULL, Grenz_temp DOUBLE NOT NULL, max_druck DOUBLE, `1_nr_Tab_bez` INT NOT NULL, `2_nr_Tab_bez` INT NOT NULL, min_temp DOUBLE, max_temp DOUBLE);
INSERT INTO Modelle VALUES
(1,'RAMC',2,200,40,11,12,-80,300),
(2,'RAKD',0,100,40,13,14,-40,200),
(3,'RAGM',2,200,40,13,12,-40,200),
(4,'RAGR',1,100,10,20,12,-20,120),
(5,'RAGG',1,100,10,18,12,-20,120),
(6,'RAGH',1,100,10,17,12,-20,120),
(7,'RAQN',1,100,10,19,12,-20,120),
(8,'RAGL',1,100,10,15,12,-20,120),
(9,'RAGK',1,100,10,16,12,-20,120);
CREATE TABLE Messr_Typ_A (ID INT PRIMARY KEY, Messrohrtyp VARCHAR(20));
INSERT INTO Messr_Typ_A VALUES (1,'G'),(2,'M');
-- Ausdehnungskoeffizient in 1e-6/K
CREATE TABLE Werkstoff_A (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung VARCHAR(60), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60),
 U_Temp DOUBLE, O_Temp DOUBLE, Ausdehnungskoeffizient DOUBLE, Anzeige_Reihe INT);
INSERT INTO Werkstoff_A VALUES (1,'SS','1.4404','Edelstahl 1.4404','stainless steel 316L','acier inox 316L',-80,400,16.5,1),
(2,'TI','1.4571','Edelstahl 1.4571','stainless steel 316Ti','acier inox 316Ti',-80,400,16.5,2),(3,'GL','Borosilikatglas','Borosilikatglas','borosilicate glass','verre borosilicaté',-20,200,3.3,3),
(4,'PV','PVDF','PVDF','PVDF','PVDF',-20,120,120,4),(5,'AL','Aluminium','Aluminium','aluminium','aluminium',-50,200,23,5);
-- MB_Anfang/MB_Ende: scale start/end height (mm); Maximaldruck bar; RAMC tube codes begin with the material code, as the
-- RAMC MS code holds it at 10-11 inside tube+float code at 10-16 (after model, 3-digit size code and connection).
-- Glass (4-6) and RAKD (7-9) tube codes have 5 characters with the tube type (Messr_Typ_A) second: the glass MS code holds
-- the tube at 18-22 (type at 19), RAGR at 7-11 (type at 8), RAKD at 10-14.
CREATE TABLE Messrohre_A (ID INT PRIMARY KEY, Nr_Messr_Typ INT, Nr_R_Werkstoff INT, MB_Anfang DOUBLE, MB_Ende DOUBLE, Maximaldruck DOUBLE, MR_Code VARCHAR(10));
INSERT INTO Messrohre_A VALUES
(1,2,1,10.0,100.0,40.0,'SSM1'),
(2,2,1,10.0,100.0,40.0,'SSM2'),
(3,2,1,10.0,100.0,40.0,'SSM3'),
(4,1,3,10.0,100.0,10.0,'BG001'),
(5,1,3,10.0,100.0,10.0,'BG002'),
(6,1,3,10.0,100.0,10.0,'BG003'),
(7,2,1,10.0,100.0,40.0,'SM001'),
(8,2,1,10.0,100.0,40.0,'SM002'),
(9,2,1,10.0,100.0,40.0,'SM003');
-- floats: Durchmesser mm, Masse g, Dichte g/cm³; the material-2 floats (glass models and RAKD) have 6-character codes with
-- the material code at 2-3, as the glass MS code holds the float at 24-29 (material at 25-26), RAGR at 13-18 (at 14-15)
CREATE TABLE SWK_A (ID INT PRIMARY KEY, Code VARCHAR(10), Nr_SWK_Werkst INT, Durchmesser DOUBLE, Masse DOUBLE, Dichte DOUBLE, Kennlinienfeld_bez VARCHAR(10), Grenzwertschalter BIT(1), `Index` VARCHAR(10));
INSERT INTO SWK_A VALUES
(1,'M1G',1,12.0,5.6,7.98,'KL01',1,'A'),
(2,'M2G',1,20.0,12.4,7.98,'KL01',1,'B'),
(3,'M3G',1,32.0,29.5,7.98,'KL01',1,'C'),
(4,'M1F',1,12.0,2.6,7.98,'KL01',1,'A'),
(5,'M2F',1,20.0,5.8,7.98,'KL01',1,'B'),
(6,'M3F',1,32.0,14.1,7.98,'KL01',1,'C'),
(7,'STI01G',2,10.0,8.8,7.98,'KN03',0,'A'),
(8,'STI02G',2,15.0,24.2,7.98,'KN03',0,'B'),
(9,'STI03G',2,25.0,53.4,7.98,'KN03',0,'C'),
(10,'STI01F',2,10.0,4.1,7.98,'KN03',0,'A'),
(11,'STI02F',2,15.0,11.1,7.98,'KN03',0,'B'),
(12,'STI03F',2,25.0,25.2,7.98,'KN03',0,'C'),
(13,'M1K',1,12.0,8.1,7.98,'KL01',1,'D'),
(14,'M2K',1,20.0,17.9,7.98,'KL01',1,'E'),
(15,'M3K',1,32.0,42.5,7.98,'KL01',1,'F'),
(16,'M1L',1,12.0,3.7,7.98,'KL01',1,'D'),
(17,'M2L',1,20.0,8.4,7.98,'KL01',1,'E'),
(18,'M3L',1,32.0,20.3,7.98,'KL01',1,'F'),
(19,'STI01K',2,10.0,12.7,7.98,'KN03',0,'D'),
(20,'STI02K',2,15.0,34.8,7.98,'KN03',0,'E'),
(21,'STI03K',2,25.0,76.9,7.98,'KN03',0,'F'),
(22,'STI01L',2,10.0,5.9,7.98,'KN03',0,'D'),
(23,'STI02L',2,15.0,16.0,7.98,'KN03',0,'E'),
(24,'STI03L',2,25.0,36.3,7.98,'KN03',0,'F');
-- tube/float combinations (13-24: the same tubes with the heavier float K/L, range x1.2; 25-36: the RAKD tubes with the
-- material-2 floats, as 7-12 and 19-24); Nr_MB_Messstoff 1 gas (air), 2 liquid (water): QV_min/QV_max l/h of that medium at MB_Anfang/MB_Ende;
-- Visko_Grenz -99 = no limit; Druckverlust mbar
CREATE TABLE MR_SWK_Komb_A (ID INT PRIMARY KEY, Nr_SWK INT, Nr_MR INT, Nr_Messr_Typ INT, Nr_MB_Messstoff INT, Visko_Grenz DOUBLE, Standard_FL BIT(1), Standard_G BIT(1),
 QV_min DOUBLE, QV_max DOUBLE, Druckverlust DOUBLE);
INSERT INTO MR_SWK_Komb_A VALUES
(1,1,1,2,1,-99.0,0,1,1260.745,7024.151,30.0),
(2,2,2,2,1,-99.0,0,1,3150.942,17555.249,40.0),
(3,3,3,2,1,-99.0,0,1,7819.054,43563.3,60.0),
(4,4,1,2,2,-99.0,1,0,26.686,148.681,30.0),
(5,5,2,2,2,-99.0,1,0,67.904,378.323,40.0),
(6,6,3,2,2,-99.0,1,0,172.235,959.593,60.0),
(7,7,4,1,1,-99.0,0,1,1257.202,7004.411,10.0),
(8,8,5,1,1,-99.0,0,1,3150.092,17550.513,15.0),
(9,9,6,1,1,-99.0,0,1,7828.024,43613.278,25.0),
(10,10,4,1,2,-99.0,1,0,26.893,149.835,10.0),
(11,11,5,1,2,-99.0,1,0,67.805,377.768,15.0),
(12,12,6,1,2,-99.0,1,0,172.163,959.191,25.0),
(13,13,1,2,1,-99.0,0,1,1518.698,8461.32,43.0),
(14,14,2,2,1,-99.0,0,1,3790.941,21120.958,58.0),
(15,15,3,2,1,-99.0,0,1,9398.721,52364.301,86.0),
(16,16,1,2,2,-99.0,1,0,32.38,180.403,43.0),
(17,17,2,2,2,-99.0,1,0,82.103,457.434,58.0),
(18,18,3,2,2,-99.0,1,0,207.702,1157.195,86.0),
(19,19,4,1,1,-99.0,0,1,1513.278,8431.118,14.0),
(20,20,5,1,1,-99.0,0,1,3787.157,21099.876,22.0),
(21,21,6,1,1,-99.0,0,1,9405.453,52401.812,36.0),
(22,22,4,1,2,-99.0,1,0,32.561,181.414,14.0),
(23,23,5,1,2,-99.0,1,0,81.817,455.835,22.0),
(24,24,6,1,2,-99.0,1,0,207.363,1155.305,36.0),
(25,7,7,2,1,-99.0,0,1,1257.202,7004.411,10.0),
(26,8,8,2,1,-99.0,0,1,3150.092,17550.513,15.0),
(27,9,9,2,1,-99.0,0,1,7828.024,43613.278,25.0),
(28,10,7,2,2,-99.0,1,0,26.893,149.835,10.0),
(29,11,8,2,2,-99.0,1,0,67.805,377.768,15.0),
(30,12,9,2,2,-99.0,1,0,172.163,959.191,25.0),
(31,19,7,2,1,-99.0,0,1,1513.278,8431.118,14.0),
(32,20,8,2,1,-99.0,0,1,3787.157,21099.876,22.0),
(33,21,9,2,1,-99.0,0,1,9405.453,52401.812,36.0),
(34,22,7,2,2,-99.0,1,0,32.561,181.414,14.0),
(35,23,8,2,2,-99.0,1,0,81.817,455.835,22.0),
(36,24,9,2,2,-99.0,1,0,207.363,1155.305,36.0);
CREATE TABLE MB_Messstoff (ID INT PRIMARY KEY, Bezeichnung VARCHAR(30), Temperatur DOUBLE, Druck DOUBLE, Dichte DOUBLE, Viskosität DOUBLE);
INSERT INTO MB_Messstoff VALUES (1,'Luft',20,1.013,0.001205,0.01813),(2,'Wasser',20,1.013,0.9982,1.002);
-- one row per tube type; Q0..Q4 scale bands (one decade), SKTF scale division per band; a device fits when its scale
-- end lies in Qmax*FQ1_unten..Qmax*FQ1_oben (every band of 1:2.5 holds at least two of the devices)
CREATE TABLE Skalenbereich (ID INT PRIMARY KEY, Nr_Messr_Typ INT, F_oben DOUBLE, F_unten DOUBLE, FQ1_oben DOUBLE, FQ1_unten DOUBLE, Q0 DOUBLE, Q1 DOUBLE, Q2 DOUBLE, Q3 DOUBLE, Q4 DOUBLE,
 Design1 DOUBLE, Design2 DOUBLE, Design3 DOUBLE, Design4 DOUBLE, SKTF1 DOUBLE, SKTF2 DOUBLE, SKTF3 DOUBLE, SKTF4 DOUBLE);
INSERT INTO Skalenbereich VALUES (1,1,1,1,2.5,1,1,1.6,2.5,4,10,1,2,3,4,0.05,0.1,0.1,0.2),(2,2,1,1,2.5,1,1,1.6,2.5,4,10,1,2,3,4,0.05,0.1,0.1,0.2);
-- float materials allowed per model (Nr_Modell = Modelle.ID) and phase, with the model's density (g/cm³) and viscosity (mPas) limits;
-- RAKD (2) and RAGM (3, sized from the RAKD combinations) take the material-2 floats
CREATE TABLE Ausw_gas (ID INT PRIMARY KEY, Nr_Modell INT, Nr_SWK_Werkstoff INT, min_Dichte DOUBLE, max_Dichte DOUBLE, max_Viskositaet DOUBLE);
INSERT INTO Ausw_gas VALUES (1,1,1,0.0005,0.05,1),(2,2,2,0.0005,0.05,1),(3,3,2,0.0005,0.05,1),(4,4,2,0.0005,0.05,1),(5,5,2,0.0005,0.05,1),(6,6,2,0.0005,0.05,1),
(7,7,2,0.0005,0.05,1),(8,8,2,0.0005,0.05,1),(9,9,2,0.0005,0.05,1);
CREATE TABLE Ausw_fl LIKE Ausw_gas;
INSERT INTO Ausw_fl VALUES (1,1,1,0.5,2,100),(2,2,2,0.5,2,100),(3,3,2,0.5,2,100),(4,4,2,0.5,2,50),(5,5,2,0.5,2,50),(6,6,2,0.5,2,50),
(7,7,2,0.5,2,50),(8,8,2,0.5,2,50),(9,9,2,0.5,2,50);
CREATE TABLE Grenzwerte (ID INT PRIMARY KEY, Grenzwert VARCHAR(20), GAS DOUBLE);
INSERT INTO Grenzwerte VALUES (1,'mc20ma',1),(2,'kd20ma',1);
CREATE TABLE Einh_Mess_Umf (ID INT PRIMARY KEY, Bezeichnung VARCHAR(30));
INSERT INTO Einh_Mess_Umf VALUES (1,'Betriebszustand');
-- RAGR's sizes (6-8) and connection (4) have 1-character codes: its MS code holds the tube at 7-11, after model, size and connection
CREATE TABLE Nennweite (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung VARCHAR(30), Anzeige_reihe INT);
INSERT INTO Nennweite VALUES (1,'010','DN10',1),(2,'015','DN15',2),(3,'025','DN25',3),(4,'040','DN40',4),(5,'050','DN50',5),
(6,'4','DN4',6),(7,'6','DN6',7),(8,'8','DN8',8);
-- Druck: pressure rating (bar)
CREATE TABLE Prozessanschl (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT, Druck DOUBLE);
INSERT INTO Prozessanschl VALUES (1,'F4','Flansch PN40','flange PN40','bride PN40',1,40),(2,'G6','Innengewinde PN16','female thread PN16','taraudage PN16',2,16),
(3,'S1','Schlauchanschluss PN10','hose connection PN10','raccord tuyau PN10',3,10),(4,'S','Schlauchtülle PN10','hose nozzle PN10','embout cannelé PN10',4,10);
CREATE TABLE Anzeigeteil (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT, standard BIT(1),
 U1 INT, U2 INT, U3 INT, T1 INT, T2 INT, T3 INT);
INSERT INTO Anzeigeteil VALUES (1,'A0','Zeiger lokal','local pointer','aiguille locale',1,1,0,0,0,0,0,0),
(2,'A1','Zeiger mit Grenzwertschalter','pointer with limit switch','aiguille avec contact',2,0,1,0,0,1,0,0),(3,'E0','Elektronik 4-20 mA','electronics 4-20 mA','électronique 4-20 mA',3,0,1,1,0,1,1,0);
CREATE TABLE Gehaeuse (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT, standard BIT(1), Max_temp DOUBLE);
INSERT INTO Gehaeuse VALUES (1,'AL','Aluminium','aluminium','aluminium',1,1,200),(2,'SS','Edelstahl','stainless steel','acier inox',2,0,300);
-- 3-character codes: in the glass MS code they fill 15-17 (after connection and fitting material) up to the tube at 18
CREATE TABLE Geraeteausf (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT, standard BIT(1),
 Vordruckregler BIT(1), gegendruckregler BIT(1));
INSERT INTO Geraeteausf VALUES (1,'NNN','ohne Regler','without controller','sans régulateur',1,1,0,0),(2,'VDR','mit Vordruckregler','with upstream controller','avec régulateur amont',2,0,1,0),
(3,'GDR','mit Gegendruckregler','with back-pressure controller','avec régulateur aval',3,0,0,1);
CREATE TABLE Hilfsenerg_Ausg (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT, standard BIT(1));
INSERT INTO Hilfsenerg_Ausg VALUES (1,'N','ohne','none','sans',1,1),(2,'E','24 V DC, 4-20 mA','24 V DC, 4-20 mA','24 V DC, 4-20 mA',2,1);
CREATE TABLE Skalenausf (ID INT PRIMARY KEY, Code VARCHAR(10), Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Anzeige_reihe INT);
INSERT INTO Skalenausf VALUES (1,'D','Durchflussskala','flow scale','échelle de débit',1),(2,'P','Prozentskala','percent scale','échelle en pourcent',2);
-- model tables (one layout for all ten): table 1 rows per combination/tube/tube type with size and connection, table 2 rows per indicator/housing/output/version
CREATE TABLE Modell_MC_Tab_1_A (ID INT PRIMARY KEY, Nr_MR_SWK_Komb INT, Nr_Messrohr INT, Nr_Messr_typ INT, Nr_Nennweite INT, Nr_Prozessanschl INT, Nr_Anschluss_Werkst INT,
 Nr_Armatur_Werkst INT, Nr_Geräteausf INT, Standard BIT(1), Meld_Dämpf INT, Dämpfung DOUBLE, Option_Regler BIT(1), Meld_Regler INT, Nr_Anzeigeteil INT, Nr_Gehäuse INT, Nr_Hilfsenerg_Ausgang INT);
CREATE TABLE Modell_MC_GM_Tab_2 LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_KD_Tab_1_A LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_KD_Tab_2 LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_GL LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_GK LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_GH LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_GG LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_QN LIKE Modell_MC_Tab_1_A;
CREATE TABLE Modell_GR_A LIKE Modell_MC_Tab_1_A;
INSERT INTO Modell_MC_Tab_1_A (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,1,1,2,2,1,1,1,1,1,42,1.0,0,0),
(2,1,1,2,2,2,1,1,1,0,42,0.5,0,0),
(3,1,1,2,3,1,1,1,1,1,42,1.0,0,0),
(4,1,1,2,3,3,1,1,1,0,42,0.5,0,0),
(5,2,2,2,3,1,1,1,1,1,42,1.0,0,0),
(6,2,2,2,3,2,1,1,1,0,42,0.5,0,0),
(7,2,2,2,4,1,1,1,1,1,42,1.0,0,0),
(8,2,2,2,4,3,1,1,1,0,42,0.5,0,0),
(9,3,3,2,4,1,1,1,1,1,42,1.0,0,0),
(10,3,3,2,4,2,1,1,1,0,42,0.5,0,0),
(11,3,3,2,5,1,1,1,1,1,42,1.0,0,0),
(12,3,3,2,5,3,1,1,1,0,42,0.5,0,0),
(13,4,1,2,2,1,1,1,1,1,42,1.0,0,0),
(14,4,1,2,2,2,1,1,1,0,42,0.5,0,0),
(15,4,1,2,3,1,1,1,1,1,42,1.0,0,0),
(16,4,1,2,3,3,1,1,1,0,42,0.5,0,0),
(17,5,2,2,3,1,1,1,1,1,42,1.0,0,0),
(18,5,2,2,3,2,1,1,1,0,42,0.5,0,0),
(19,5,2,2,4,1,1,1,1,1,42,1.0,0,0),
(20,5,2,2,4,3,1,1,1,0,42,0.5,0,0),
(21,6,3,2,4,1,1,1,1,1,42,1.0,0,0),
(22,6,3,2,4,2,1,1,1,0,42,0.5,0,0),
(23,6,3,2,5,1,1,1,1,1,42,1.0,0,0),
(24,6,3,2,5,3,1,1,1,0,42,0.5,0,0),
(25,13,1,2,2,1,1,1,1,1,42,1.0,0,0),
(26,13,1,2,2,2,1,1,1,0,42,0.5,0,0),
(27,13,1,2,3,1,1,1,1,1,42,1.0,0,0),
(28,13,1,2,3,3,1,1,1,0,42,0.5,0,0),
(29,14,2,2,3,1,1,1,1,1,42,1.0,0,0),
(30,14,2,2,3,2,1,1,1,0,42,0.5,0,0),
(31,14,2,2,4,1,1,1,1,1,42,1.0,0,0),
(32,14,2,2,4,3,1,1,1,0,42,0.5,0,0),
(33,15,3,2,4,1,1,1,1,1,42,1.0,0,0),
(34,15,3,2,4,2,1,1,1,0,42,0.5,0,0),
(35,15,3,2,5,1,1,1,1,1,42,1.0,0,0),
(36,15,3,2,5,3,1,1,1,0,42,0.5,0,0),
(37,16,1,2,2,1,1,1,1,1,42,1.0,0,0),
(38,16,1,2,2,2,1,1,1,0,42,0.5,0,0),
(39,16,1,2,3,1,1,1,1,1,42,1.0,0,0),
(40,16,1,2,3,3,1,1,1,0,42,0.5,0,0),
(41,17,2,2,3,1,1,1,1,1,42,1.0,0,0),
(42,17,2,2,3,2,1,1,1,0,42,0.5,0,0),
(43,17,2,2,4,1,1,1,1,1,42,1.0,0,0),
(44,17,2,2,4,3,1,1,1,0,42,0.5,0,0),
(45,18,3,2,4,1,1,1,1,1,42,1.0,0,0),
(46,18,3,2,4,2,1,1,1,0,42,0.5,0,0),
(47,18,3,2,5,1,1,1,1,1,42,1.0,0,0),
(48,18,3,2,5,3,1,1,1,0,42,0.5,0,0);
INSERT INTO Modell_KD_Tab_1_A (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,25,7,2,2,1,1,1,1,1,42,1.0,0,0),
(2,25,7,2,2,1,1,1,2,1,42,1.0,1,0),
(3,26,8,2,3,1,1,1,1,1,42,1.0,0,0),
(4,26,8,2,3,1,1,1,2,1,42,1.0,1,0),
(5,27,9,2,4,1,1,1,1,1,42,1.0,0,0),
(6,27,9,2,4,1,1,1,2,1,42,1.0,1,0),
(7,28,7,2,2,1,1,1,1,1,42,1.0,0,0),
(8,28,7,2,2,1,1,1,2,1,42,1.0,1,0),
(9,29,8,2,3,1,1,1,1,1,42,1.0,0,0),
(10,29,8,2,3,1,1,1,2,1,42,1.0,1,0),
(11,30,9,2,4,1,1,1,1,1,42,1.0,0,0),
(12,30,9,2,4,1,1,1,2,1,42,1.0,1,0),
(13,31,7,2,2,1,1,1,1,1,42,1.0,0,0),
(14,31,7,2,2,1,1,1,2,1,42,1.0,1,0),
(15,32,8,2,3,1,1,1,1,1,42,1.0,0,0),
(16,32,8,2,3,1,1,1,2,1,42,1.0,1,0),
(17,33,9,2,4,1,1,1,1,1,42,1.0,0,0),
(18,33,9,2,4,1,1,1,2,1,42,1.0,1,0),
(19,34,7,2,2,1,1,1,1,1,42,1.0,0,0),
(20,34,7,2,2,1,1,1,2,1,42,1.0,1,0),
(21,35,8,2,3,1,1,1,1,1,42,1.0,0,0),
(22,35,8,2,3,1,1,1,2,1,42,1.0,1,0),
(23,36,9,2,4,1,1,1,1,1,42,1.0,0,0),
(24,36,9,2,4,1,1,1,2,1,42,1.0,1,0);
INSERT INTO Modell_GR_A (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,7,4,1,6,4,1,1,1,1,0,0.0,0,0),
(2,8,5,1,7,4,1,1,1,1,0,0.0,0,0),
(3,9,6,1,8,4,1,1,1,1,0,0.0,0,0),
(4,10,4,1,6,4,1,1,1,1,0,0.0,0,0),
(5,11,5,1,7,4,1,1,1,1,0,0.0,0,0),
(6,12,6,1,8,4,1,1,1,1,0,0.0,0,0),
(7,19,4,1,6,4,1,1,1,1,0,0.0,0,0),
(8,20,5,1,7,4,1,1,1,1,0,0.0,0,0),
(9,21,6,1,8,4,1,1,1,1,0,0.0,0,0),
(10,22,4,1,6,4,1,1,1,1,0,0.0,0,0),
(11,23,5,1,7,4,1,1,1,1,0,0.0,0,0),
(12,24,6,1,8,4,1,1,1,1,0,0.0,0,0);
INSERT INTO Modell_GG (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,0,4,1,1,3,1,1,1,1,0,0.0,0,0),
(2,0,5,1,2,3,1,1,1,1,0,0.0,0,0),
(3,0,6,1,3,3,1,1,1,1,0,0.0,0,0),
(4,0,4,1,2,2,4,4,1,0,0,0.0,0,0),
(5,0,5,1,3,2,4,4,1,0,0,0.0,0,0),
(6,0,6,1,4,2,4,4,1,0,0,0.0,0,0);
INSERT INTO Modell_GH (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,0,4,1,1,3,1,1,1,1,0,0.0,0,0),
(2,0,5,1,2,3,1,1,1,1,0,0.0,0,0),
(3,0,6,1,3,3,1,1,1,1,0,0.0,0,0);
INSERT INTO Modell_QN (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,0,4,1,1,3,1,1,1,1,0,0.0,0,0),
(2,0,5,1,2,3,1,1,1,1,0,0.0,0,0),
(3,0,6,1,3,3,1,1,1,1,0,0.0,0,0),
(4,0,4,1,2,2,4,4,1,0,0,0.0,0,0),
(5,0,5,1,3,2,4,4,1,0,0,0.0,0,0),
(6,0,6,1,4,2,4,4,1,0,0,0.0,0,0);
INSERT INTO Modell_GL (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,0,4,1,1,3,1,1,1,1,0,0.0,0,0),
(2,0,5,1,2,3,1,1,1,1,0,0.0,0,0),
(3,0,6,1,3,3,1,1,1,1,0,0.0,0,0);
INSERT INTO Modell_GK (ID, Nr_MR_SWK_Komb, Nr_Messrohr, Nr_Messr_typ, Nr_Nennweite, Nr_Prozessanschl, Nr_Anschluss_Werkst, Nr_Armatur_Werkst, Nr_Geräteausf, Standard, Meld_Dämpf, Dämpfung, Option_Regler, Meld_Regler) VALUES
(1,0,4,1,1,3,1,1,1,1,0,0.0,0,0),
(2,0,5,1,2,3,1,1,1,1,0,0.0,0,0),
(3,0,6,1,3,3,1,1,1,1,0,0.0,0,0);
INSERT INTO Modell_MC_GM_Tab_2 (ID, Nr_Anzeigeteil, Nr_Gehäuse, Nr_Hilfsenerg_Ausgang, Nr_Geräteausf) VALUES
(1,1,1,1,1),
(2,1,2,1,1),
(3,2,1,1,1),
(4,3,1,2,1),
(5,3,2,2,1);
INSERT INTO Modell_KD_Tab_2 (ID, Nr_Anzeigeteil, Nr_Gehäuse, Nr_Hilfsenerg_Ausgang, Nr_Geräteausf) VALUES
(1,1,1,1,1),
(2,1,1,1,2),
(3,1,1,1,3),
(4,2,2,1,1);
-- characteristic fields: flow coefficient alpha per float position (row, read by position) and Ruppel number (column);
-- alpha = (0.05 + 0.02*(Nr-1)) * k / (1 + Ru/3000), k per field
CREATE TABLE KL01 (Nr INT PRIMARY KEY, M_wert DOUBLE, `1` DOUBLE, `2` DOUBLE, `4` DOUBLE, `6` DOUBLE, `8` DOUBLE, `10` DOUBLE, `12` DOUBLE, `16` DOUBLE, `20` DOUBLE, `25` DOUBLE, `30` DOUBLE, `40` DOUBLE, `50` DOUBLE, `60` DOUBLE, `80` DOUBLE, `100` DOUBLE, `120` DOUBLE, `160` DOUBLE, `200` DOUBLE, `250` DOUBLE, `300` DOUBLE, `400` DOUBLE, `500` DOUBLE, `600` DOUBLE, `800` DOUBLE, `1000` DOUBLE, `1200` DOUBLE, `1600` DOUBLE, `2000` DOUBLE, `2500` DOUBLE, `3000` DOUBLE, `4000` DOUBLE, `5000` DOUBLE, `6000` DOUBLE, `8000` DOUBLE, `12000` DOUBLE);
CREATE TABLE KN03 LIKE KL01;
CREATE TABLE KN04 LIKE KL01;
CREATE TABLE KN05 LIKE KL01;
CREATE TABLE KN06 LIKE KL01;
CREATE TABLE KN07 LIKE KL01;
CREATE TABLE KN08 LIKE KL01;
CREATE TABLE KN09 LIKE KL01;
INSERT INTO KL01 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*1.0 AS a FROM p) x;
INSERT INTO KN03 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.95 AS a FROM p) x;
INSERT INTO KN04 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.9 AS a FROM p) x;
INSERT INTO KN05 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.85 AS a FROM p) x;
INSERT INTO KN06 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.8 AS a FROM p) x;
INSERT INTO KN07 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.75 AS a FROM p) x;
INSERT INTO KN08 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.7 AS a FROM p) x;
INSERT INTO KN09 WITH RECURSIVE p(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM p WHERE n<42) SELECT n, 1+0.05*(n-1), a/(1e0+1/3e3), a/(1e0+2/3e3), a/(1e0+4/3e3), a/(1e0+6/3e3), a/(1e0+8/3e3), a/(1e0+10/3e3), a/(1e0+12/3e3), a/(1e0+16/3e3), a/(1e0+20/3e3), a/(1e0+25/3e3), a/(1e0+30/3e3), a/(1e0+40/3e3), a/(1e0+50/3e3), a/(1e0+60/3e3), a/(1e0+80/3e3), a/(1e0+100/3e3), a/(1e0+120/3e3), a/(1e0+160/3e3), a/(1e0+200/3e3), a/(1e0+250/3e3), a/(1e0+300/3e3), a/(1e0+400/3e3), a/(1e0+500/3e3), a/(1e0+600/3e3), a/(1e0+800/3e3), a/(1e0+1000/3e3), a/(1e0+1200/3e3), a/(1e0+1600/3e3), a/(1e0+2000/3e3), a/(1e0+2500/3e3), a/(1e0+3000/3e3), a/(1e0+4000/3e3), a/(1e0+5000/3e3), a/(1e0+6000/3e3), a/(1e0+8000/3e3), a/(1e0+12000/3e3) FROM (SELECT n, (5e-2+2e-2*(n-1))*0.65 AS a FROM p) x;
-- 8: every device's scale ends above the flow band (SKT_Typ 1), 9: below it (SKT_Typ 2)
CREATE TABLE Meldungen (Nr_meldung INT PRIMARY KEY, Text_D_1 VARCHAR(255), Text_D_2 VARCHAR(255), Text_E_1 VARCHAR(255), Text_E_2 VARCHAR(255), Text_F_1 VARCHAR(255), Text_F_2 VARCHAR(255));
INSERT INTO Meldungen VALUES
(1,'Temperatur außerhalb der Mediendaten (#1 bis #2 °C)',NULL,'temperature outside the fluid data (#1 to #2 °C)',NULL,'température hors des données du fluide (#1 à #2 °C)',NULL),
(2,'Temperatur außerhalb des Modellbereichs #1 bis #2 °C',NULL,'temperature outside the model range #1 to #2 °C',NULL,'température hors de la plage du modèle #1 à #2 °C',NULL),
(3,'Druck über dem Maximaldruck des Modells #1 bar',NULL,'pressure above the maximum pressure of the model #1 bar',NULL,'pression au-dessus de la pression maximale du modèle #1 bar',NULL),
(4,'Absolutdruck #1 bar: muss größer 0 sein',NULL,'absolute pressure #1 bar: must be above 0',NULL,'pression absolue #1 bar : doit être supérieure à 0',NULL),
(5,'Viskosität über der Modellgrenze #1 mPas',NULL,'viscosity above the model limit #1 mPas',NULL,'viscosité au-dessus de la limite du modèle #1 mPas',NULL),
(6,'Viskosität: zu viele Stellen',NULL,'viscosity: too many digits',NULL,'viscosité : trop de chiffres',NULL),
(7,'Dichte: zu viele Stellen',NULL,'density: too many digits',NULL,'masse volumique : trop de chiffres',NULL),
(8,'Durchfluss zu klein für diesen Messbereich','größeren Qmax oder anderes Modell wählen','flow too low for this range','choose a larger Qmax or another model','débit trop faible pour cette échelle','choisir un Qmax plus grand ou un autre modèle'),
(9,'Durchfluss zu groß für diesen Messbereich','kleineren Qmax oder anderes Modell wählen','flow too high for this range','choose a smaller Qmax or another model','débit trop élevé pour cette échelle','choisir un Qmax plus petit ou un autre modèle'),
(10,'Dichte außerhalb des Modellbereichs #1 bis #2 g/cm³',NULL,'density outside the model range #1 to #2 g/cm³',NULL,'masse volumique hors de la plage du modèle #1 à #2 g/cm³',NULL),
(11,'Kein Durchfluss angegeben',NULL,'no flow given',NULL,'aucun débit indiqué',NULL),
(12,'Viskosität zu hoch',NULL,'viscosity too high',NULL,'viscosité trop élevée',NULL),
(13,'Viskosität über der Grenze #1 mPas',NULL,'viscosity above the limit #1 mPas',NULL,'viscosité au-dessus de la limite #1 mPas',NULL),
(14,'Durchflusseinheit für dieses Modell nicht freigegeben',NULL,'flow unit not released for this model',NULL,'unité de débit non autorisée pour ce modèle',NULL),
(21,'Temperatur über der Reglergrenze #1 °C',NULL,'temperature above the controller limit #1 °C',NULL,'température au-dessus de la limite du régulateur #1 °C',NULL),
(25,'Temperatur über der Modellgrenze #1 °C',NULL,'temperature above the model limit #1 °C',NULL,'température au-dessus de la limite du modèle #1 °C',NULL),
(28,'Druck über dem Nenndruck des Prozessanschlusses',NULL,'pressure above the rating of the process connection',NULL,'pression au-dessus de la pression nominale du raccord',NULL),
(29,'Werkstoffe nicht für diese Temperatur geeignet',NULL,'materials not suitable for this temperature',NULL,'matériaux non adaptés à cette température',NULL),
(30,'Messrohr nicht für diesen Druck geeignet',NULL,'tube not suitable for this pressure',NULL,'tube non adapté à cette pression',NULL),
(33,'Skalierung nicht möglich',NULL,'scaling not possible',NULL,'graduation impossible',NULL),
(34,'Temperatur außerhalb #1 bis #2 °C, Vorgabewert gesetzt',NULL,'temperature outside #1 to #2 °C, default set',NULL,'température hors de #1 à #2 °C, valeur par défaut',NULL),
(35,'Temperatur unter dem Bereich der Mediendaten',NULL,'temperature below the fluid data range',NULL,'température sous la plage des données du fluide',NULL),
(36,'Temperatur über dem Bereich der Mediendaten',NULL,'temperature above the fluid data range',NULL,'température au-dessus de la plage des données du fluide',NULL),
(37,'Druck unter dem Dampfdruck: das Medium siedet',NULL,'pressure below vapour pressure: the fluid boils',NULL,'pression sous la pression de vapeur : le fluide bout',NULL),
(38,'Druck über dem Dampfdruck: das Gas kondensiert',NULL,'pressure above vapour pressure: the gas condenses',NULL,'pression au-dessus de la pression de vapeur : le gaz se condense',NULL),
(39,'Druck: zu viele Stellen',NULL,'pressure: too many digits',NULL,'pression : trop de chiffres',NULL),
(40,'Grenzwert #1 / #2',NULL,'limit value #1 / #2',NULL,'valeur limite #1 / #2',NULL),
(41,'Kein Messrohr/Schwebekörper für diese Werte',NULL,'no tube/float for these values',NULL,'aucun tube/flotteur pour ces valeurs',NULL),
(42,'Geringe Gasdichte: Dämpfung empfohlen',NULL,'low gas density: damping recommended',NULL,'faible masse volumique du gaz : amortissement conseillé',NULL);
-- captions, IDS 0 German, 1 English, 2 French
CREATE TABLE Sprache (IDS INT PRIMARY KEY, RM_TAB_Einheiten VARCHAR(100), RM_TAB_Datenblatt VARCHAR(100), RM_TAB_Graphik VARCHAR(100), RM_TAB_Druck VARCHAR(100), RM_Modell VARCHAR(100), RM_Durchfluss VARCHAR(100), RM_Druckverlust VARCHAR(100), RM_Geschwindigkeit VARCHAR(100), RM_Reynoldszahl VARCHAR(100), DBL_DF_Medium VARCHAR(100), DBL_Druck VARCHAR(100), DBL_Temperatur VARCHAR(100), DBL_Viskosität VARCHAR(100), DBL_Dichte VARCHAR(100), DBL_Dateiname VARCHAR(100), DBL_Kunde VARCHAR(100), DBL_TAG VARCHAR(100), DBL_Bemerkung VARCHAR(100), RM_BT_Druck VARCHAR(100), RM_BT_Vorschau VARCHAR(100), RM_BT_PrgSheet VARCHAR(100), RM_BT_Merker VARCHAR(100), RM_DBL_Überschrift VARCHAR(100), t_Fehlermeldung VARCHAR(100), U_Löschen VARCHAR(100), U_Laden VARCHAR(100), B_ende_Laden VARCHAR(100), B_DB_aktuell VARCHAR(100), B_sap VARCHAR(100), B_save VARCHAR(100), B_load VARCHAR(100), B_delete VARCHAR(100), TAB_GAS VARCHAR(100), TAB_Fl VARCHAR(100), TAB_Auswahl VARCHAR(100), TAB_gerät VARCHAR(100), TAB_Modelcode VARCHAR(100), TAB_Drucker VARCHAR(100), DBL_Überschrift VARCHAR(100), DBL_Programmversion VARCHAR(100), DBL_Datum VARCHAR(100), DBL_Bearbeiter VARCHAR(100), DBL_Datenblatt VARCHAR(100), DBL_Pos VARCHAR(100), DBL_Stück VARCHAR(100), DBL_Modell VARCHAR(100), DBL_Dichte_iN VARCHAR(100), DBL_MB_anfang VARCHAR(100), DBL_MB_ende VARCHAR(100), DBL_MB_SKT VARCHAR(100), DBL_Druckverlust VARCHAR(100), DBL_Max_Druck VARCHAR(100), DBL_Optionen VARCHAR(100), DBL_OPT_BG VARCHAR(100), DBL_OPT_B0B1 VARCHAR(100), DBL_Sonder VARCHAR(100), DBL_Z_Nummer VARCHAR(100), DBL_20mA VARCHAR(100), DBL_Bezugszustand_DF VARCHAR(100), T_Messtoff VARCHAR(100), T_Formel VARCHAR(100), T_Temperatur VARCHAR(100), T_Druck VARCHAR(100), T_Viskosität VARCHAR(100), T_Dichte VARCHAR(100), T_In VARCHAR(100), T_Bezug VARCHAR(100), T_Qmax VARCHAR(100), T_norm VARCHAR(100), B_Werteprüfen VARCHAR(100), B_Berechnen VARCHAR(100), T_messrohrtyp VARCHAR(100), T_grenzwert VARCHAR(100), T_SWK_Werkstoff VARCHAR(100), B_alle_Geräte VARCHAR(100), B_Modell_Code_erstellen VARCHAR(100), T_Nennweite VARCHAR(100), T_Prozessanschluss VARCHAR(100), T_Anzeigeteil VARCHAR(100), T_Gehäuse VARCHAR(100), T_Hilfsenergie VARCHAR(100), T_Anschluss VARCHAR(100), T_Armatur VARCHAR(100), T_skalenausführung VARCHAR(100), T_Geräteausführung VARCHAR(100), T_ModellCode VARCHAR(100), T_gerätedaten VARCHAR(100), B_Merker VARCHAR(100), B_Weiter VARCHAR(100), B_vorschau VARCHAR(100), B_einrichten VARCHAR(100), B_druck VARCHAR(100), B_Merker_modelCode VARCHAR(100), T_Regler VARCHAR(100), T_Bezugs_Bed VARCHAR(100), T_Anzeige_Q VARCHAR(100), T_Anzeige_dQ VARCHAR(100), T_Anzeige_dp VARCHAR(100), T_Anzeige_pmax VARCHAR(100));
INSERT INTO Sprache VALUES
(0,'Einheiten','Datenblatt','Grafik','Druck','Modell','Durchfluss','Druckverlust','Geschwindigkeit','Reynoldszahl','Durchfluss Medium','Druck','Temperatur','Viskosität','Dichte','Dateiname','Kunde','TAG','Bemerkung','Drucken','Vorschau','Programmierblatt','Merken','Datenblatt Durchflussmesser','Fehlermeldung','Löschen','Laden','Beenden','Datenbank aktualisieren','SAP','Speichern','Laden','Löschen','Gas','Flüssigkeit','Auswahl','Gerät','Modellcode','Drucker','Datenblatt Schwebekörper-Durchflussmesser','Programmversion','Datum','Bearbeiter','Datenblatt','Pos.','Stück','Modell','Dichte im Normzustand','Messbereich Anfang','Messbereich Ende','Skalenteilung','Druckverlust','Maximaldruck','Optionen','Optionen BG','Optionen B0/B1','Sonderausführung','Z-Nummer','20 mA entspricht','Bezugszustand Durchfluss','Messstoff','Formel','Temperatur','Druck','Viskosität','Dichte','im Normzustand','Bezug','Qmax','Norm','Werte prüfen','Berechnen','Messrohrtyp','Grenzwertschalter','Schwebekörperwerkstoff','alle Geräte','Modellcode erstellen','Nennweite','Prozessanschluss','Anzeigeteil','Gehäuse','Hilfsenergie / Ausgang','Anschluss','Armatur','Skalenausführung','Geräteausführung','Modellcode','Gerätedaten','Merken','Weiter','Vorschau','Einrichten','Drucken','Modellcode merken','Regler','Bezugsbedingungen','Q','dQ','dp','pmax'),
(1,'Units','Data sheet','Chart','Print','Model','Flow','Pressure loss','Velocity','Reynolds number','Flow medium','Pressure','Temperature','Viscosity','Density','File name','Customer','TAG','Remark','Print','Preview','Programming sheet','Remember','Flow meter data sheet','Error message','Delete','Load','Close','Update database','SAP','Save','Load','Delete','Gas','Liquid','Selection','Device','Model code','Printer','Variable area flow meter data sheet','Program version','Date','Editor','Data sheet','Item','Quantity','Model','Density at normal conditions','Range start','Range end','Scale division','Pressure loss','Maximum pressure','Options','Options BG','Options B0/B1','Special version','Z number','20 mA equals','Flow reference conditions','Fluid','Formula','Temperature','Pressure','Viscosity','Density','at normal conditions','Reference','Qmax','Standard','Check values','Calculate','Tube type','Limit switch','Float material','all devices','Create model code','Nominal width','Process connection','Indicator','Housing','Power supply / output','Connection','Fitting','Scale style','Device version','Model code','Device data','Remember','Next','Preview','Page setup','Print','Remember model code','Controller','Reference conditions','Q','dQ','dp','pmax'),
(2,'Unités','Fiche technique','Graphique','Impression','Modèle','Débit','Perte de charge','Vitesse','Nombre de Reynolds','Débit fluide','Pression','Température','Viscosité','Masse volumique','Nom du fichier','Client','TAG','Remarque','Imprimer','Aperçu','Fiche de programmation','Mémoriser','Fiche technique débitmètre','Message d''erreur','Supprimer','Charger','Fermer','Mettre à jour la base','SAP','Enregistrer','Charger','Supprimer','Gaz','Liquide','Sélection','Appareil','Code modèle','Imprimante','Fiche technique débitmètre à flotteur','Version du programme','Date','Rédacteur','Fiche technique','Pos.','Quantité','Modèle','Masse volumique normale','Début d''échelle','Fin d''échelle','Graduation','Perte de charge','Pression maximale','Options','Options BG','Options B0/B1','Exécution spéciale','Numéro Z','20 mA correspond à','Conditions de référence débit','Fluide','Formule','Température','Pression','Viscosité','Masse volumique','aux conditions normales','Référence','Qmax','Norme','Vérifier les valeurs','Calculer','Type de tube','Contact de seuil','Matériau du flotteur','tous les appareils','Créer le code modèle','Diamètre nominal','Raccordement','Indicateur','Boîtier','Alimentation / sortie','Raccord','Armature','Type d''échelle','Version de l''appareil','Code modèle','Données de l''appareil','Mémoriser','Suivant','Aperçu','Mise en page','Imprimer','Mémoriser le code modèle','Régulateur','Conditions de référence','Q','dQ','dp','pmax');
-- handover to the calibration house without SQL server (SETUP.kalibrierhaus on, Servername empty)
CREATE TABLE uebergabe_von_V (ID INT AUTO_INCREMENT PRIMARY KEY, suchfeld VARCHAR(50), Kundennr VARCHAR(50), Komnummer VARCHAR(50), POS VARCHAR(20), UPOS VARCHAR(10),
 TAG2 VARCHAR(100), F1 VARCHAR(100), ItemNr VARCHAR(50), Serial VARCHAR(50), MSCODE1 VARCHAR(255), MSCODE2 VARCHAR(255), Bemerkung VARCHAR(255), Medium VARCHAR(100),
 Medium0 VARCHAR(50), Temperatur_Einh VARCHAR(20), Dichte_einh VARCHAR(20), Viskos_einh VARCHAR(20), Druck_einh VARCHAR(20), Druck_typ_txt VARCHAR(20), Einheit VARCHAR(20),
 SWK_index VARCHAR(50), Kennfeld VARCHAR(20), Datum VARCHAR(30), Zeit VARCHAR(30), Temperatur DOUBLE, Dichte DOUBLE, Dichte_IN DOUBLE, Viskos DOUBLE, Druck DOUBLE,
 Bezugs_druck DOUBLE, Bezugs_temp DOUBLE, MB_von DOUBLE, MB_bis DOUBLE, MB_teilung DOUBLE, MB_MAX DOUBLE, Abgleich VARCHAR(50), Druck_typ INT,
 IB BIT(1), USA BIT(1), Gas BIT(1), mA BIT(1), Pneumatik BIT(1),
 -- the program releases only the server's rows (uebergabe_V): a local row is never released, and Button10 reads that before it overwrites one
 Freigabe INT AS (0) VIRTUAL);
