-- Messstoffe: stands in for Messstoffe.mdb (media and their temperature-dependent properties)
DROP DATABASE IF EXISTS Messstoffe;
CREATE DATABASE Messstoffe CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Messstoffe;
CREATE TABLE TAB_Bez (ID INT PRIMARY KEY, Tab_Bez_Prog VARCHAR(50), Tab_Bez_Ind VARCHAR(50));
INSERT INTO TAB_Bez VALUES (1,'Mess_stoff','Mess_stoff'),(2,'Mess_stoff_temp_kenndaten','Mess_stoff_temp_kenndaten');
CREATE TABLE Änderung (id INT PRIMARY KEY, Änderungsindex VARCHAR(20) NOT NULL, Datum DATE);
INSERT INTO Änderung VALUES (1,'M1','2026-12-14');
-- Aggregatzustand G gas / F liquid; vorwahl_grd_C, vorwahl_bar: default temperature (°C) and pressure (bar); krit_temp °C
CREATE TABLE Mess_stoff (ID INT PRIMARY KEY, Bezeichnung_D VARCHAR(60), Bezeichnung_E VARCHAR(60), Bezeichnung_F VARCHAR(60), Aggregatzustand CHAR(1),
 Anzeige_reihe INT, CH_Formel VARCHAR(20), Normzustand BIT(1), vorwahl_grd_C DOUBLE, krit_temp DOUBLE, vorwahl_bar DOUBLE);
INSERT INTO Mess_stoff VALUES (1,'Luft','Air','Air','G',1,'-',1,20,-140.6,1),(2,'Stickstoff','Nitrogen','Azote','G',2,'N2',1,20,-146.9,1),
(3,'Argon','Argon','Argon','G',3,'Ar',1,20,-122.3,1),(4,'Wasser','Water','Eau','F',1,'H2O',0,20,374,1),
(5,'Ethanol','Ethanol','Éthanol','F',2,'C2H5OH',0,20,240.9,1),(6,'Isopropanol','Isopropanol','Isopropanol','F',3,'C3H7OH',0,20,235.2,1);
-- Dichte g/cm³ (gases at 1.013 bar), Viskositaet mPa·s, Sat_Dampfdruck bar abs (1000 = no condensation)
CREATE TABLE Mess_stoff_temp_kenndaten (ID INT AUTO_INCREMENT PRIMARY KEY, idm INT, Temperatur DOUBLE, Dichte DOUBLE, Viskositaet DOUBLE, Sat_Dampfdruck DOUBLE);
INSERT INTO Mess_stoff_temp_kenndaten (idm, Temperatur, Dichte, Viskositaet, Sat_Dampfdruck) VALUES
(1,-50,0.001582,0.01455,1000),(1,0,0.001293,0.01720,1000),(1,20,0.001205,0.01813,1000),(1,50,0.001093,0.01960,1000),(1,100,0.000946,0.02181,1000),(1,200,0.000746,0.02580,1000),
(2,-50,0.001530,0.01410,1000),(2,0,0.001250,0.01660,1000),(2,20,0.001165,0.01760,1000),(2,50,0.001057,0.01890,1000),(2,100,0.000915,0.02090,1000),(2,200,0.000722,0.02490,1000),
(3,-50,0.002184,0.01720,1000),(3,0,0.001784,0.02100,1000),(3,20,0.001662,0.02230,1000),(3,50,0.001508,0.02420,1000),(3,100,0.001306,0.02710,1000),(3,200,0.001030,0.03220,1000),
(4,0,0.99984,1.792,0.00611),(4,20,0.99820,1.002,0.02339),(4,50,0.98804,0.547,0.12352),(4,80,0.97179,0.354,0.47390),(4,100,0.95835,0.282,1.01325),
(5,0,0.8063,1.785,0.0157),(5,20,0.7893,1.200,0.0587),(5,50,0.7630,0.694,0.2953),(5,78,0.7360,0.440,1.013),
(6,0,0.8014,4.600,0.0116),(6,20,0.7855,2.370,0.0441),(6,50,0.7600,1.030,0.2360),(6,80,0.7323,0.550,0.9100);
