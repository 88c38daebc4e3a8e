-- Climate part of the application database DATI/anit.db (read by clsClima and frmClima).
-- Six provinces in different climate zones (BZ, MI, BO, RM, PA, and TN beside BZ), two municipalities each.
-- Sources, approximate (check them against the published tables before you rely on them):
--   degree days and zones: DPR 412/93, Allegato A (the capitals are the published values; the
--     other municipalities are approximate);
--   design temperature: DPR 1052/77 / UNI 5364;
--   monthly data and summer design data: UNI 10349:1994 (norma 0) and UNI 10349:2016 (norma 1),
--     rounded.
-- Units: alt m a.s.l.; coordinates in degrees and minutes (N, E); GG K·day; temperatures °C;
-- press Pa (monthly mean vapour pressure); H MJ/m² (monthly mean daily global irradiation on the
-- horizontal); vVent m/s; gradT °C/m (vertical temperature gradient of UNI 10349).

CREATE TABLE prov (
    ID INTEGER PRIMARY KEY,
    sigla VARCHAR(2) NOT NULL,
    prov VARCHAR(50) NOT NULL,
    regione VARCHAR(30) NOT NULL,   -- EMILIA-ROMAGNA is stored as EMILIA, the name the code tests
    alt INTEGER,                    -- altitude of the capital
    latGr INTEGER, latMin INTEGER, longGr INTEGER, longMin INTEGER,
    GG INTEGER,                     -- DPR 412/93 degree days of the capital
    zc VARCHAR(1)
);
INSERT INTO prov VALUES (1, 'BO', 'Bologna', 'EMILIA',    54, 44, 30, 11, 21, 2259, 'E');
INSERT INTO prov VALUES (2, 'BZ', 'Bolzano', 'TRENTINO-ALTO ADIGE', 262, 46, 30, 11, 21, 2791, 'E');
INSERT INTO prov VALUES (3, 'MI', 'Milano',  'LOMBARDIA', 122, 45, 28,  9, 11, 2404, 'E');
INSERT INTO prov VALUES (4, 'PA', 'Palermo', 'SICILIA',    14, 38,  7, 13, 22,  751, 'B');
INSERT INTO prov VALUES (5, 'RM', 'Roma',    'LAZIO',      20, 41, 54, 12, 29, 1415, 'D');
INSERT INTO prov VALUES (6, 'TN', 'Trento',  'TRENTINO-ALTO ADIGE', 194, 46, 4, 11, 7, 2567, 'E');

CREATE TABLE comuni (
    ID INTEGER PRIMARY KEY,
    sigla VARCHAR(2) NOT NULL,
    comune VARCHAR(60) NOT NULL,
    alt INTEGER,
    latGr INTEGER, latMin INTEGER, longGr INTEGER, longMin INTEGER,
    GG INTEGER,                     -- DPR 412/93
    zc VARCHAR(1)
);
INSERT INTO comuni VALUES (1,  'BO', 'Bologna',       54, 44, 30, 11, 21, 2259, 'E');
INSERT INTO comuni VALUES (2,  'BO', 'Imola',         47, 44, 21, 11, 43, 2163, 'E');
INSERT INTO comuni VALUES (3,  'BZ', 'Bolzano',      262, 46, 30, 11, 21, 2791, 'E');
INSERT INTO comuni VALUES (4,  'BZ', 'Brunico',      835, 46, 48, 11, 56, 4113, 'F');
INSERT INTO comuni VALUES (5,  'MI', 'Milano',       122, 45, 28,  9, 11, 2404, 'E');
INSERT INTO comuni VALUES (6,  'MI', 'Legnano',      199, 45, 36,  8, 55, 2483, 'E');
INSERT INTO comuni VALUES (7,  'PA', 'Palermo',       14, 38,  7, 13, 22,  751, 'B');
INSERT INTO comuni VALUES (8,  'PA', 'Monreale',     310, 38,  5, 13, 17, 1219, 'C');
INSERT INTO comuni VALUES (9,  'RM', 'Roma',          20, 41, 54, 12, 29, 1415, 'D');
INSERT INTO comuni VALUES (10, 'RM', 'Civitavecchia',  4, 42,  6, 11, 48, 1359, 'C');
INSERT INTO comuni VALUES (11, 'TN', 'Trento',       194, 46,  4, 11,  7, 2567, 'E');
INSERT INTO comuni VALUES (12, 'TN', 'Rovereto',     204, 45, 53, 11,  2, 2503, 'E');

-- Provinces whose climate data may be taken as reference beside the province itself, which
-- frmClima lists first: BZ and TN border each other; a province with no neighbour here lists
-- itself, since frmClima needs at least one row.
CREATE TABLE confProv (
    sigla VARCHAR(2) NOT NULL,
    siglaConf VARCHAR(2) NOT NULL
);
INSERT INTO confProv VALUES ('BO', 'BO');
INSERT INTO confProv VALUES ('BZ', 'TN');
INSERT INTO confProv VALUES ('MI', 'MI');
INSERT INTO confProv VALUES ('PA', 'PA');
INSERT INTO confProv VALUES ('RM', 'RM');
INSERT INTO confProv VALUES ('TN', 'BZ');

-- Provincial data of each standard (norma 0 = UNI 10349:1994, 1 = UNI 10349:2016): altitude
-- the data refer to, vertical temperature gradient, winter design temperature, and the summer
-- design day (maximum temperature and daily range).
CREATE TABLE climaProv (
    norma TINYINT NOT NULL,
    sigla VARCHAR(2) NOT NULL,
    alt INTEGER,
    gradT DOUBLE,
    Tprog DOUBLE,
    TmaxEst DOUBLE,
    escEst DOUBLE
);
INSERT INTO climaProv VALUES (0, 'BO',  54, 1.0/178, -5, 33.0, 12.0);
INSERT INTO climaProv VALUES (0, 'BZ', 262, 1.0/178, -15, 32.0, 14.0);
INSERT INTO climaProv VALUES (0, 'MI', 122, 1.0/178, -5, 32.0, 12.0);
INSERT INTO climaProv VALUES (0, 'PA',  14, 1.0/200,  5, 31.0,  7.0);
INSERT INTO climaProv VALUES (0, 'RM',  20, 1.0/200,  0, 31.0, 11.0);
INSERT INTO climaProv VALUES (0, 'TN', 194, 1.0/178, -12, 32.0, 13.0);
INSERT INTO climaProv VALUES (1, 'BO',  54, 1.0/178, -5, 34.0, 11.5);
INSERT INTO climaProv VALUES (1, 'BZ', 262, 1.0/178, -15, 33.5, 13.0);
INSERT INTO climaProv VALUES (1, 'MI', 122, 1.0/178, -5, 33.0, 11.0);
INSERT INTO climaProv VALUES (1, 'PA',  14, 1.0/200,  5, 33.0,  8.0);
INSERT INTO climaProv VALUES (1, 'RM',  20, 1.0/200,  0, 32.0, 10.5);
INSERT INTO climaProv VALUES (1, 'TN', 194, 1.0/178, -12, 33.5, 12.5);

-- Monthly means of each standard: outdoor temperature, vapour pressure, daily global
-- irradiation on the horizontal, wind speed (UNI 10349:1994 gives one yearly wind speed).
CREATE TABLE climaMese (
    norma TINYINT NOT NULL,
    sigla VARCHAR(2) NOT NULL,
    mese TINYINT NOT NULL,
    Te DOUBLE,
    press DOUBLE,
    H DOUBLE,
    vVent DOUBLE
);
INSERT INTO climaMese VALUES
 (0,'BO',1, 2.1, 600, 4.6,2.2),(0,'BO',2, 4.6, 650, 7.8,2.2),(0,'BO',3, 9.4, 850,12.2,2.2),
 (0,'BO',4,14.2,1120,16.7,2.2),(0,'BO',5,18.2,1480,20.2,2.2),(0,'BO',6,22.9,1890,22.3,2.2),
 (0,'BO',7,25.4,2080,24.0,2.2),(0,'BO',8,24.9,2110,19.9,2.2),(0,'BO',9,21.2,1800,14.9,2.2),
 (0,'BO',10,14.9,1380,9.5,2.2),(0,'BO',11,8.7, 960, 5.4,2.2),(0,'BO',12,3.6, 690, 4.0,2.2),
 (0,'BZ',1,-0.4, 460, 5.0,1.3),(0,'BZ',2, 2.8, 520, 8.4,1.3),(0,'BZ',3, 8.0, 680,12.7,1.3),
 (0,'BZ',4,12.6, 900,16.6,1.3),(0,'BZ',5,16.6,1240,19.6,1.3),(0,'BZ',6,20.3,1560,21.4,1.3),
 (0,'BZ',7,22.4,1780,21.9,1.3),(0,'BZ',8,21.4,1800,18.3,1.3),(0,'BZ',9,18.2,1530,14.6,1.3),
 (0,'BZ',10,12.3,1130,10.0,1.3),(0,'BZ',11,5.6,740, 6.0,1.3),(0,'BZ',12,0.7, 520, 4.4,1.3),
 (0,'MI',1, 1.7, 580, 3.8,1.4),(0,'MI',2, 4.2, 600, 6.6,1.4),(0,'MI',3, 9.2, 830,11.2,1.4),
 (0,'MI',4,14.0,1070,15.8,1.4),(0,'MI',5,17.9,1470,19.5,1.4),(0,'MI',6,22.5,1880,21.6,1.4),
 (0,'MI',7,25.1,2100,23.4,1.4),(0,'MI',8,24.1,2090,18.7,1.4),(0,'MI',9,20.4,1790,14.2,1.4),
 (0,'MI',10,14.0,1300,8.8,1.4),(0,'MI',11,7.9, 880, 4.6,1.4),(0,'MI',12,3.1, 640, 3.4,1.4),
 (0,'PA',1,10.8,1000, 8.2,3.7),(0,'PA',2,11.2,1010,11.2,3.7),(0,'PA',3,12.9,1090,15.4,3.7),
 (0,'PA',4,15.0,1280,19.4,3.7),(0,'PA',5,18.6,1560,23.1,3.7),(0,'PA',6,22.5,1910,25.0,3.7),
 (0,'PA',7,25.4,2190,26.3,3.7),(0,'PA',8,25.9,2310,23.3,3.7),(0,'PA',9,23.6,2110,18.1,3.7),
 (0,'PA',10,19.9,1780,13.3,3.7),(0,'PA',11,15.9,1420,9.3,3.7),(0,'PA',12,12.5,1140,7.4,3.7),
 (0,'RM',1, 7.6, 790, 7.0,2.7),(0,'RM',2, 8.7, 830,10.0,2.7),(0,'RM',3,11.4, 940,14.5,2.7),
 (0,'RM',4,14.6,1140,18.9,2.7),(0,'RM',5,18.4,1470,22.5,2.7),(0,'RM',6,22.8,1820,24.5,2.7),
 (0,'RM',7,25.6,2040,25.9,2.7),(0,'RM',8,25.5,2080,22.4,2.7),(0,'RM',9,22.4,1850,17.8,2.7),
 (0,'RM',10,17.6,1530,12.4,2.7),(0,'RM',11,12.6,1140,8.0,2.7),(0,'RM',12,8.9, 880, 6.2,2.7),
 (0,'TN',1, 0.4, 520, 4.6,1.7),(0,'TN',2, 3.2, 560, 7.9,1.7),(0,'TN',3, 8.1, 720,12.0,1.7),
 (0,'TN',4,12.4, 940,15.9,1.7),(0,'TN',5,16.4,1270,18.9,1.7),(0,'TN',6,20.2,1590,20.7,1.7),
 (0,'TN',7,22.4,1810,21.3,1.7),(0,'TN',8,21.5,1830,17.9,1.7),(0,'TN',9,18.3,1560,14.0,1.7),
 (0,'TN',10,12.6,1170,9.5,1.7),(0,'TN',11,6.2,790, 5.4,1.7),(0,'TN',12,1.6, 570, 3.9,1.7),
 (1,'BO',1, 3.0, 650, 5.0,2.0),(1,'BO',2, 5.2, 680, 8.2,2.3),(1,'BO',3,10.1, 850,12.8,2.6),
 (1,'BO',4,14.5,1100,16.9,2.7),(1,'BO',5,19.3,1460,20.7,2.5),(1,'BO',6,23.7,1850,23.0,2.4),
 (1,'BO',7,26.3,2030,24.3,2.4),(1,'BO',8,25.8,2080,20.7,2.2),(1,'BO',9,20.8,1750,15.2,2.1),
 (1,'BO',10,15.5,1390,9.9,2.0),(1,'BO',11,9.2, 990, 5.6,2.0),(1,'BO',12,3.9, 730, 4.3,1.9),
 (1,'BZ',1, 0.6, 500, 5.4,1.6),(1,'BZ',2, 3.4, 540, 8.9,1.9),(1,'BZ',3, 8.9, 690,13.3,2.2),
 (1,'BZ',4,13.1, 910,17.0,2.3),(1,'BZ',5,17.4,1250,20.1,2.2),(1,'BZ',6,21.2,1580,22.0,2.1),
 (1,'BZ',7,23.1,1790,22.3,2.1),(1,'BZ',8,22.3,1810,19.0,2.0),(1,'BZ',9,17.9,1510,14.7,1.8),
 (1,'BZ',10,12.5,1150,10.2,1.6),(1,'BZ',11,6.1,770, 6.2,1.5),(1,'BZ',12,1.2, 550, 4.7,1.5),
 (1,'MI',1, 3.1, 640, 4.3,1.2),(1,'MI',2, 5.1, 640, 7.2,1.4),(1,'MI',3, 9.8, 810,11.9,1.6),
 (1,'MI',4,14.1,1060,16.0,1.7),(1,'MI',5,18.9,1440,19.8,1.6),(1,'MI',6,23.2,1840,22.0,1.6),
 (1,'MI',7,25.4,2040,23.1,1.6),(1,'MI',8,24.6,2040,19.5,1.5),(1,'MI',9,19.9,1720,14.1,1.4),
 (1,'MI',10,14.6,1340,9.0,1.2),(1,'MI',11,8.6, 930, 5.0,1.2),(1,'MI',12,3.7, 700, 3.7,1.1),
 (1,'PA',1,11.6,1050, 8.6,3.6),(1,'PA',2,11.8,1040,11.7,3.7),(1,'PA',3,13.6,1110,16.1,3.8),
 (1,'PA',4,16.0,1310,20.4,3.6),(1,'PA',5,19.6,1610,24.1,3.3),(1,'PA',6,23.6,1960,26.0,3.2),
 (1,'PA',7,26.4,2260,26.7,3.2),(1,'PA',8,26.9,2390,23.7,3.2),(1,'PA',9,23.9,2130,18.4,3.2),
 (1,'PA',10,20.6,1830,13.5,3.3),(1,'PA',11,16.7,1470,9.6,3.5),(1,'PA',12,13.1,1170,7.8,3.6),
 (1,'RM',1, 8.4, 830, 7.5,2.8),(1,'RM',2, 9.2, 840,10.6,3.0),(1,'RM',3,11.9, 960,15.2,3.2),
 (1,'RM',4,14.8,1160,19.4,3.3),(1,'RM',5,19.1,1490,23.3,3.1),(1,'RM',6,23.2,1850,25.4,3.0),
 (1,'RM',7,25.9,2060,26.5,3.1),(1,'RM',8,26.0,2130,23.2,3.0),(1,'RM',9,21.9,1820,17.8,2.8),
 (1,'RM',10,17.8,1550,12.6,2.6),(1,'RM',11,13.1,1170,8.3,2.7),(1,'RM',12,9.3, 900, 6.6,2.7),
 (1,'TN',1, 1.3, 560, 4.9,1.2),(1,'TN',2, 3.9, 590, 8.3,1.4),(1,'TN',3, 8.9, 730,12.6,1.7),
 (1,'TN',4,12.9, 950,16.4,1.8),(1,'TN',5,17.3,1280,19.7,1.8),(1,'TN',6,21.2,1620,21.6,1.7),
 (1,'TN',7,23.2,1830,22.0,1.7),(1,'TN',8,22.5,1850,18.6,1.6),(1,'TN',9,18.0,1530,14.3,1.4),
 (1,'TN',10,12.8,1180,9.8,1.2),(1,'TN',11,6.8,820, 5.6,1.1),(1,'TN',12,2.1, 600, 4.2,1.1);
