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

CREATE TABLE tbUnits (UID INTEGER PRIMARY KEY, UName TEXT, PropId INTEGER, UValue DOUBLE, DF TEXT);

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
INSERT INTO tbProperty VALUES (1022, 'Pressure', '0');
INSERT INTO tbProperty VALUES (1114, 'Concentration', '0');
INSERT INTO tbProperty VALUES (1200, 'Flow rate', '0');
INSERT INTO tbProperty VALUES (1201, 'Body mass index', '0');

INSERT INTO tbUnits VALUES (10, 'mmHg', 1022, 1, '0');
INSERT INTO tbUnits VALUES (11, 'kPa', 1022, 7.50061683, '0');
INSERT INTO tbUnits VALUES (12, 'mg/dl', 1114, 1, '0');
INSERT INTO tbUnits VALUES (13, 'mg/l', 1114, 0.1, '0');
INSERT INTO tbUnits VALUES (14, 'ml/min', 1200, 1, '0');
INSERT INTO tbUnits VALUES (15, 'l/h', 1200, 16.6666666667, '0');
INSERT INTO tbUnits VALUES (16, 'kg/m2', 1201, 1, '0');

-- Formula calculators: Formula k is output k's expression over the inputs, input k written as Ink.
-- UnitIDs lists the inputs' unit slots, then from slot DropIndex on the outputs'; 9999 is no unit.
INSERT INTO tbMain (ID, GID, Title, DropIndex, In1, In2, Out1, Formula1, UnitIDs)
    VALUES (2001, 3, 'Body Mass Index', 2, 'Weight', 'Height', 'BMI', 'In1 / (In2 * In2)', '1,4,16');
INSERT INTO tbMain (ID, GID, Title, DropIndex, In1, In2, Out1, Formula1, UnitIDs)
    VALUES (2002, 1, 'Mean Arterial Pressure', 2, 'Systolic', 'Diastolic', 'MAP', '(In1 + 2 * In2) / 3', '10,10,10');
INSERT INTO tbMain (ID, GID, Title, DropIndex, In1, In2, In3, Out1, Out2, Formula1, Formula2, UnitIDs)
    VALUES (2003, 2, 'Creatinine Clearance - Cockcroft-Gault', 3, 'Age', 'Weight', 'Creatinine', 'CrCl men', 'CrCl women',
        '(140 - In1) * In2 / (72 * In3)', '0.85 * (140 - In1) * In2 / (72 * In3)', '9999,1,12,14,14');
