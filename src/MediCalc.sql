-- MediCalc's database: Module2 makes MediCalc.db from this file the first time the program starts.
-- Column positions are fixed: the forms read Fields(n) by number.

CREATE TABLE tbGroup (GID INTEGER PRIMARY KEY, GrpName TEXT, GrpDF TEXT);

CREATE TABLE tbMain (ID INTEGER PRIMARY KEY, GID INTEGER, Title TEXT, DropIndex INTEGER, Spare4 TEXT,
    In1 TEXT, In2 TEXT, In3 TEXT, In4 TEXT, In5 TEXT, In6 TEXT, In7 TEXT, In8 TEXT,
    Spare13 TEXT, Spare14 TEXT, Spare15 TEXT, Spare16 TEXT, Spare17 TEXT, Spare18 TEXT, Spare19 TEXT, Spare20 TEXT,
    Out1 TEXT, Out2 TEXT, Out3 TEXT, Out4 TEXT, Out5 TEXT, Out6 TEXT, Out7 TEXT, Out8 TEXT,
    Formula1 TEXT, Formula2 TEXT, Formula3 TEXT, Formula4 TEXT, Formula5 TEXT, Formula6 TEXT, Formula7 TEXT, Formula8 TEXT,
    UnitIDs TEXT);

CREATE TABLE tbProperty (PropId INTEGER PRIMARY KEY, TypeName TEXT, DF TEXT);

CREATE TABLE tbUnits (UID INTEGER PRIMARY KEY, UName TEXT, PropId INTEGER, UValue REAL, DF TEXT);

INSERT INTO tbGroup VALUES (1, 'Clinical Scores', '0');
INSERT INTO tbGroup VALUES (2, 'Blood and Kidney', '0');
INSERT INTO tbGroup VALUES (3, 'Dosing and Body', '0');
INSERT INTO tbGroup VALUES (4, 'Travel', '0');
INSERT INTO tbGroup VALUES (5, 'Archived', '1');

INSERT INTO tbMain (ID, GID, Title) VALUES (1005, 1, 'Survey Sample Size');
INSERT INTO tbMain (ID, GID, Title) VALUES (990, 1, 'APGAR Score');
INSERT INTO tbMain (ID, GID, Title) VALUES (1002, 1, 'PELD Score in Liver Disease');
INSERT INTO tbMain (ID, GID, Title) VALUES (999, 1, 'Kappa measurement');
INSERT INTO tbMain (ID, GID, Title) VALUES (1004, 2, 'Schwartz Estimate - CRCL');
INSERT INTO tbMain (ID, GID, Title) VALUES (1003, 2, 'Reticulocyte Production Index');
INSERT INTO tbMain (ID, GID, Title) VALUES (992, 2, 'Blood loss - Maximum Allowable');
INSERT INTO tbMain (ID, GID, Title) VALUES (991, 2, 'Blood Alcohol Level Content');
INSERT INTO tbMain (ID, GID, Title) VALUES (996, 2, 'GFR Estimation - MDRD Equation');
INSERT INTO tbMain (ID, GID, Title) VALUES (1010, 3, 'Initial insulin requirements');
INSERT INTO tbMain (ID, GID, Title) VALUES (1012, 3, 'Premeal Insulin Bolus');
INSERT INTO tbMain (ID, GID, Title) VALUES (1001, 4, 'Highway Crosswind');

INSERT INTO tbProperty VALUES (1015, 'Mass', '0');
INSERT INTO tbProperty VALUES (1040, 'Weight', '0');
INSERT INTO tbProperty VALUES (1012, 'Length', '0');
INSERT INTO tbProperty VALUES (1021, 'Volume', '0');

INSERT INTO tbUnits VALUES (1, 'kg', 1015, 1, '0');
INSERT INTO tbUnits VALUES (2, 'g', 1015, 0.001, '0');
INSERT INTO tbUnits VALUES (3, 'lb', 1015, 0.45359237, '0');
INSERT INTO tbUnits VALUES (4, 'm', 1012, 1, '0');
INSERT INTO tbUnits VALUES (5, 'cm', 1012, 0.01, '0');
INSERT INTO tbUnits VALUES (6, 'in', 1012, 0.0254, '0');
INSERT INTO tbUnits VALUES (7, 'l', 1021, 1, '0');
INSERT INTO tbUnits VALUES (8, 'ml', 1021, 0.001, '0');
INSERT INTO tbUnits VALUES (9, 'fl oz', 1021, 0.0295735295625, '0');
