-- Canias: stands in for the Canias ERP SQL Server (registry SQL_Server=127.0.0.1, SQL_DB=Canias, SQL_Table=Auftraege,
-- SQL_Username=canias, SQL_UserPW=canias). Columns: the live order layout (Canias_RUN) and the legacy one (TAB_canias2).
DROP DATABASE IF EXISTS Canias;
CREATE DATABASE Canias CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Canias;
CREATE TABLE Auftraege (autokey INT AUTO_INCREMENT PRIMARY KEY, iD INT, state INT, MSCODE VARCHAR(255), SALESORDER VARCHAR(50), Transferredby VARCHAR(50),
 TRANSFERDATE VARCHAR(30), LANGUAGE VARCHAR(5), GAS VARCHAR(10), MEDIUM VARCHAR(100), Temperature DOUBLE, Temperature_Unit VARCHAR(20), Pressure DOUBLE,
 Pressure_Unit VARCHAR(20), Pressure_Typ_TXT VARCHAR(20), Density DOUBLE, Density_Unit VARCHAR(20), Viscosity DOUBLE, Viscosity_Unit VARCHAR(20), QMAX DOUBLE,
 QMAX_Unit VARCHAR(20), Unit_Reference_Conditions VARCHAR(100), Reference_temperature DOUBLE, Reference_pressure DOUBLE, InfoToSAP VARCHAR(255), ERRNUM INT,
 SWK_INDEX VARCHAR(50), SizingMap VARCHAR(50), DB_version VARCHAR(100), Prog_Version VARCHAR(50), Density_Ref DOUBLE, Medium0 VARCHAR(100),
 CLIENT VARCHAR(20), COMPANY VARCHAR(20), DOCTYPE VARCHAR(20), TRANSFEREDBY VARCHAR(50), SWKINDEX VARCHAR(50), KENNFELD VARCHAR(20), DRUCKTYPTXT VARCHAR(20),
 Ltext VARCHAR(255), ITEMNUM INT, ISTOCHECK INT, LANGU INT, TEMPEINHEITID INT, druckEINHEITID INT, DruckUED INT, DICHTEEINHEITID INT, ViskoEINHEITID INT,
 SKALENEINHEITID INT, TEMP DOUBLE, Druck DOUBLE, DICHTEIN DOUBLE, VISKO DOUBLE, SKALENANF DOUBLE, SKALENEND DOUBLE, SKALENTEIL DOUBLE, MAWERT DOUBLE,
 BEZUGSDRUCK DOUBLE, MBMAX DOUBLE, DICHTE DECIMAL(18,6));
-- Waiting orders (state 0): Fenberix gas and liquid (MS code RC..., model before the "-"), one liquid with a density
-- no Fenberix meter takes, a rotameter RAMC order whose flow no device reaches, and good RAMC gas and liquid orders
-- (MS code as the program builds it: model, size 025, connection F4, at 10-16 tube+float code starting with the material SS),
-- and good orders for RAGG (tube at 18-22, float at 24-29), RAKD (tube at 10-14) and RAGR (tube at 7-11, float at 13-18).
-- Rows that Button13 appends (legacy layout) get no state and are not taken as orders.
INSERT INTO Auftraege (iD, state, MSCODE, SALESORDER, Transferredby, TRANSFERDATE, LANGUAGE, GAS, MEDIUM, Temperature, Temperature_Unit, Pressure,
 Pressure_Unit, Pressure_Typ_TXT, Density, Density_Unit, Viscosity, Viscosity_Unit, QMAX, QMAX_Unit, Unit_Reference_Conditions, Reference_temperature,
 Reference_pressure) VALUES
(1,0,'RC15-A1','SO-1001','meier','2026-12-14','0','true','Luft',20,'°C',1.5,'bar','über',2.989,'kg/m³',0.018,'mPas',10000,'l/h','Betriebszustand',0,0),
(2,0,'RC10-B2','SO-1002','meier','2026-12-14','0','false','Wasser',20,'°C',1,'bar','über',0.9982,'g/cm³',1.002,'mPas',150,'l/h','Betriebszustand',0,0),
(3,0,'RC10-C3','SO-1003','meier','2026-12-14','0','false','Quecksilber',20,'°C',1,'bar','über',13.5,'g/cm³',1.5,'mPas',150,'l/h','Betriebszustand',0,0),
(4,0,'RAMC050F4SSM3M3LA0ALN','SO-1004','meier','2026-12-14','0','false','Wasser',20,'°C',1,'bar','über',0.9982,'g/cm³',1.002,'mPas',500,'m³/h','Betriebszustand',0,0),
(5,0,'RAMC025F4SSM2M2GA0ALN','SO-1005','meier','2026-12-14','0','true','Luft',20,'°C',0,'bar','über',1.205,'kg/m³',0.018,'mPas',10,'Nm³/h','Normzustand 0 °C, 1,013 bar',0,1.013),
(6,0,'RAMC025F4SSM2M2FA0ALN','SO-1006','meier','2026-12-14','0','false','Wasser',20,'°C',1,'bar','über',0.9982,'g/cm³',1.002,'mPas',5,'l/min','Betriebszustand',0,0),
(7,0,'RAGG015S1SS-SSNNNBG002DSTI02F','SO-1007','meier','2026-12-14','0','false','Wasser',20,'°C',1,'bar','über',0.9982,'g/cm³',1.002,'mPas',5,'l/min','Betriebszustand',0,0),
(8,0,'RAKD025F4SM002NNNA0ALN','SO-1008','meier','2026-12-14','0','true','Luft',20,'°C',0,'bar','über',1.205,'kg/m³',0.018,'mPas',10,'Nm³/h','Normzustand 0 °C, 1,013 bar',0,1.013),
(9,0,'RAGR6SBG002DSTI02F','SO-1009','meier','2026-12-14','0','false','Wasser',20,'°C',1,'bar','über',0.9982,'g/cm³',1.002,'mPas',5,'l/min','Betriebszustand',0,0);
