-- Material catalogues and UNI/TR 11552 structures of the application database DATI/anit.db.
-- Read by the build after anit_clima.sql (sqlcipher, keyed). Read by frmParete (materiali),
-- frmApriPar (pareti11552, paretiMat) and anitIO.apriMateriale / anitIO.apriParete.
--
-- materiali: one row per catalogue material, keyed by category, source and ID (IDs numbered per
-- category and source). norma is the Tag of frmParete's source button: 6946 (UNI EN ISO 6946,
-- air layers), 10351 (UNI 10351 prosp. A.1), 10351n (UNI 10351 prosp. 2), 10355 (UNI 10355,
-- masonry and floors), 10456 (UNI EN ISO 10456), 11552 (UNI/TR 11552), biblio (literature).
-- spess m (the thickness proposed by the form), rho kg/m3, lambda W/mK, massaSup kg/m2
-- (spess*rho), res m2K/W (spess/lambda), C kcal/kgK as the grid header says (apriMateriale
-- multiplies it by CalToJ), mu vapour resistance factor (1000000 for vapour-tight materials).
-- nr > 0 would mark the layers of a multi-layer product (as in the user archive); all rows here
-- are single materials. The lambda-conversion columns are read as in modIO.apriMateriale.
-- INA rows: lambda and res are those of the listed thickness; the layer's resistance is worked
-- out from its own thickness, emissivities and orientation, and vent comes from "debolmente" /
-- "fortemente" in descr. frmParete shows the opening area for INA ID 2 (weakly ventilated).
CREATE TABLE materiali (
    cat VARCHAR(3) NOT NULL,
    norma VARCHAR(10) NOT NULL,
    ID INTEGER NOT NULL,
    nr INTEGER NOT NULL DEFAULT 0,
    descr VARCHAR(255),
    spess DOUBLE DEFAULT 0,
    rho DOUBLE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    massaSup DOUBLE DEFAULT 0,
    res DOUBLE DEFAULT 0,
    C DOUBLE DEFAULT 0,
    mu DOUBLE DEFAULT 0,
    azienda VARCHAR(255),
    lambdaD DOUBLE DEFAULT 0,
    Tprog DOUBLE DEFAULT 0,
    tipo INTEGER DEFAULT 0,
    fT DOUBLE DEFAULT 0,
    w100 DOUBLE DEFAULT 0,
    URrif DOUBLE DEFAULT 0,
    Wrif DOUBLE DEFAULT 0,
    fw DOUBLE DEFAULT 0,
    URprog DOUBLE DEFAULT 0,
    PRIMARY KEY (cat, norma, ID, nr)
);

-- Materials given by density and conductivity; C here in J/kgK (converted below).
INSERT INTO materiali (cat, norma, ID, descr, spess, rho, lambda, C, mu) VALUES
-- UNI 10351 (prosp. A.1)
('CLS', '10351', 1, 'Calcestruzzo di inerti naturali 2000 kg/m³', 0.10, 2000, 1.16, 1000, 70),
('CLS', '10351', 2, 'Calcestruzzo di inerti naturali 2200 kg/m³', 0.10, 2200, 1.48, 1000, 70),
('CLS', '10351', 3, 'Calcestruzzo di inerti naturali 2400 kg/m³', 0.10, 2400, 1.91, 1000, 100),
('CLS', '10351', 4, 'Calcestruzzo cellulare da autoclave 600 kg/m³', 0.10, 600, 0.20, 1000, 7),
('INT', '10351', 1, 'Intonaco di gesso', 0.015, 1200, 0.35, 1000, 10),
('INT', '10351', 2, 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
('INT', '10351', 3, 'Malta di calce o di calce e cemento', 0.015, 1800, 0.90, 1000, 20),
('INT', '10351', 4, 'Malta di cemento', 0.015, 2000, 1.40, 1000, 25),
('ISO', '10351', 1, 'Polistirene espanso sinterizzato 15 kg/m³', 0.05, 15, 0.043, 1250, 40),
('ISO', '10351', 2, 'Polistirene espanso sinterizzato 25 kg/m³', 0.05, 25, 0.038, 1250, 60),
('ISO', '10351', 3, 'Polistirene espanso estruso 30 kg/m³', 0.05, 30, 0.035, 1250, 150),
('ISO', '10351', 4, 'Poliuretano espanso rigido 35 kg/m³', 0.05, 35, 0.032, 1400, 60),
('ISO', '10351', 5, 'Fibre minerali (lana di roccia) 40 kg/m³', 0.05, 40, 0.045, 1030, 1),
('ISO', '10351', 6, 'Fibre di vetro 20 kg/m³', 0.05, 20, 0.043, 1030, 1),
('ISO', '10351', 7, 'Sughero espanso 110 kg/m³', 0.05, 110, 0.045, 1800, 10),
('LEG', '10351', 1, 'Abete, flusso perpendicolare alle fibre', 0.03, 450, 0.12, 2700, 40),
('LEG', '10351', 2, 'Pino, flusso perpendicolare alle fibre', 0.03, 550, 0.15, 2700, 40),
('LEG', '10351', 3, 'Quercia, flusso perpendicolare alle fibre', 0.03, 850, 0.22, 2700, 40),
('MET', '10351', 1, 'Acciaio', 0.002, 7800, 52, 450, 1000000),
('MET', '10351', 2, 'Alluminio', 0.002, 2700, 220, 880, 1000000),
('MET', '10351', 3, 'Rame', 0.002, 8900, 380, 385, 1000000),
('MUR', '10351', 1, 'Laterizio 1000 kg/m³', 0.12, 1000, 0.36, 840, 7),
('MUR', '10351', 2, 'Laterizio 1400 kg/m³', 0.12, 1400, 0.50, 840, 7),
('MUR', '10351', 3, 'Laterizio 1800 kg/m³', 0.12, 1800, 0.72, 840, 7),
('MUR', '10351', 4, 'Laterizio 2000 kg/m³', 0.12, 2000, 0.90, 840, 7),
('PAV', '10351', 1, 'Piastrelle in ceramica', 0.01, 2300, 1.00, 840, 200),
('PAV', '10351', 2, 'Linoleum', 0.003, 1200, 0.17, 1400, 1000),
('PLA', '10351', 1, 'Cloruro di polivinile (PVC)', 0.002, 1390, 0.16, 900, 50000),
('PLA', '10351', 2, 'Polietilene', 0.002, 920, 0.35, 2200, 100000),
('PLA', '10351', 3, 'Polistirene compatto', 0.002, 1050, 0.17, 1300, 100000),
('ROC', '10351', 1, 'Marmo', 0.03, 2700, 3.0, 1000, 10000),
('ROC', '10351', 2, 'Granito', 0.03, 2600, 3.2, 1000, 10000),
('ROC', '10351', 3, 'Tufo', 0.20, 1500, 0.63, 1000, 10),
('ROC', '10351', 4, 'Pietra calcarea', 0.20, 2000, 1.40, 1000, 40),
('IMP', '10351', 1, 'Bitume', 0.004, 1050, 0.17, 1000, 50000),
('IMP', '10351', 2, 'Asfalto colato', 0.01, 2100, 0.70, 1000, 50000),
('IMP', '10351', 3, 'Cartonfeltro bitumato', 0.004, 1100, 0.23, 1000, 50000),
('VAR', '10351', 1, 'Vetro', 0.004, 2500, 1.00, 840, 1000000),
('VAR', '10351', 2, 'Lastre di cartongesso', 0.0125, 900, 0.21, 1000, 10),
-- UNI 10351 (prosp. 2)
('ISO', '10351n', 1, 'Polistirene espanso sinterizzato (EPS)', 0.05, 20, 0.037, 1450, 60),
('ISO', '10351n', 2, 'Polistirene espanso estruso (XPS)', 0.05, 32, 0.036, 1450, 150),
('ISO', '10351n', 3, 'Poliuretano espanso rigido (PU)', 0.05, 35, 0.028, 1400, 60),
('ISO', '10351n', 4, 'Lana di roccia (MW)', 0.05, 100, 0.038, 1030, 1),
('ISO', '10351n', 5, 'Lana di vetro (MW)', 0.05, 20, 0.037, 1030, 1),
('ISO', '10351n', 6, 'Pannello in fibra di legno (WF)', 0.05, 160, 0.042, 2100, 5),
-- UNI EN ISO 10456 (prospetto 3)
('CLS', '10456', 1, 'Calcestruzzo a media massa volumica 2000 kg/m³', 0.10, 2000, 1.35, 1000, 60),
('CLS', '10456', 2, 'Calcestruzzo ad alta massa volumica 2400 kg/m³', 0.10, 2400, 2.00, 1000, 80),
('CLS', '10456', 3, 'Calcestruzzo armato (1% di acciaio)', 0.10, 2300, 2.30, 1000, 80),
('CLS', '10456', 4, 'Calcestruzzo armato (2% di acciaio)', 0.10, 2400, 2.50, 1000, 80),
('INT', '10456', 1, 'Intonaco di gesso', 0.015, 1000, 0.40, 1000, 6),
('INT', '10456', 2, 'Intonaco di calce e sabbia', 0.015, 1600, 0.80, 1000, 6),
('INT', '10456', 3, 'Intonaco di cemento e sabbia', 0.015, 1800, 1.00, 1000, 6),
('LEG', '10456', 1, 'Legno 450 kg/m³', 0.03, 450, 0.12, 1600, 20),
('LEG', '10456', 2, 'Legno 500 kg/m³', 0.03, 500, 0.13, 1600, 50),
('LEG', '10456', 3, 'Legno 700 kg/m³', 0.03, 700, 0.18, 1600, 50),
('LEG', '10456', 4, 'Pannello di compensato 500 kg/m³', 0.02, 500, 0.13, 1600, 70),
('LEG', '10456', 5, 'Pannello OSB', 0.015, 650, 0.13, 1700, 30),
('MET', '10456', 1, 'Acciaio', 0.002, 7800, 50, 450, 1000000),
('MET', '10456', 2, 'Acciaio inossidabile', 0.002, 7900, 17, 500, 1000000),
('MET', '10456', 3, 'Lega di alluminio', 0.002, 2800, 160, 880, 1000000),
('MET', '10456', 4, 'Rame', 0.002, 8900, 380, 380, 1000000),
('MET', '10456', 5, 'Zinco', 0.002, 7200, 110, 380, 1000000),
('MET', '10456', 6, 'Piombo', 0.002, 11300, 35, 130, 1000000),
('ROC', '10456', 1, 'Granito', 0.03, 2600, 2.8, 1000, 10000),
('ROC', '10456', 2, 'Marmo', 0.03, 2800, 3.5, 1000, 10000),
('ROC', '10456', 3, 'Arenaria', 0.03, 2600, 2.3, 1000, 40),
('ROC', '10456', 4, 'Pietra calcarea dura', 0.03, 2200, 1.7, 1000, 200),
('ROC', '10456', 5, 'Pietra lavica', 0.03, 1600, 0.55, 1000, 15),
('PAV', '10456', 1, 'Piastrelle in ceramica o gres', 0.01, 2300, 1.3, 840, 1000000),
('PAV', '10456', 2, 'Rivestimento in gomma', 0.003, 1200, 0.17, 1400, 10000),
('PAV', '10456', 3, 'Rivestimento in plastica', 0.003, 1700, 0.25, 1400, 10000),
('PAV', '10456', 4, 'Linoleum', 0.003, 1200, 0.17, 1400, 1000),
('PAV', '10456', 5, 'Moquette', 0.006, 200, 0.06, 1300, 5),
('PLA', '10456', 1, 'Cloruro di polivinile (PVC)', 0.002, 1390, 0.17, 900, 50000),
('PLA', '10456', 2, 'Polietilene ad alta densità', 0.002, 980, 0.50, 1800, 100000),
('PLA', '10456', 3, 'Polietilene a bassa densità', 0.002, 920, 0.33, 2200, 100000),
('PLA', '10456', 4, 'Policarbonato', 0.002, 1200, 0.20, 1200, 5000),
('PLA', '10456', 5, 'Polimetilmetacrilato (PMMA)', 0.002, 1180, 0.18, 1500, 50000),
('GOM', '10456', 1, 'Gomma naturale', 0.003, 910, 0.13, 1100, 10000),
('GOM', '10456', 2, 'Neoprene (policloroprene)', 0.003, 1240, 0.23, 2140, 10000),
('GOM', '10456', 3, 'Gomma butilica', 0.003, 1200, 0.24, 1400, 200000),
('GOM', '10456', 4, 'EPDM', 0.003, 1150, 0.25, 1000, 6000),
('GOM', '10456', 5, 'Gomma espansa', 0.01, 70, 0.06, 1500, 7000),
('SIG', '10456', 1, 'Silicone puro', 0.005, 1200, 0.35, 1000, 5000),
('SIG', '10456', 2, 'Silicone caricato', 0.005, 1450, 0.50, 1000, 5000),
('SIG', '10456', 3, 'Schiuma poliuretanica', 0.01, 70, 0.05, 1500, 60),
('SIG', '10456', 4, 'Schiuma di polietilene', 0.01, 70, 0.05, 2300, 100),
('IMP', '10456', 1, 'Asfalto', 0.01, 2100, 0.70, 1000, 50000),
('IMP', '10456', 2, 'Bitume puro', 0.004, 1050, 0.17, 1000, 50000),
('IMP', '10456', 3, 'Membrana bituminosa', 0.004, 1100, 0.23, 1000, 50000),
('VAR', '10456', 1, 'Vetro sodo-calcico', 0.004, 2500, 1.00, 750, 1000000),
('VAR', '10456', 2, 'Lastra di gesso rivestito (cartongesso)', 0.0125, 900, 0.25, 1000, 10),
('VAR', '10456', 3, 'Argilla o limo', 0.10, 1500, 1.5, 2000, 50),
('VAR', '10456', 4, 'Sabbia e ghiaia', 0.10, 2000, 2.0, 1000, 50),
-- UNI/TR 11552 (the masonry of the structures below)
('MUR', '11552', 1, 'Muratura in mattoni pieni', 0.25, 1800, 0.72, 840, 7),
('MUR', '11552', 2, 'Muratura in mattoni forati', 0.08, 775, 0.40, 840, 5),
('MUR', '11552', 3, 'Muratura in blocchi di laterizio alveolato', 0.30, 800, 0.25, 1000, 10),
('MUR', '11552', 4, 'Muratura in pietrame e malta', 0.50, 2000, 1.50, 1000, 20),
-- Literature
('ISO', 'biblio', 1, 'Balle di paglia', 0.35, 100, 0.065, 2000, 2),
('ISO', 'biblio', 2, 'Fibra di canapa', 0.05, 40, 0.040, 1700, 2),
('ISO', 'biblio', 3, 'Fibra di legno', 0.05, 160, 0.040, 2100, 5),
('ISO', 'biblio', 4, 'Fiocchi di cellulosa', 0.10, 50, 0.040, 2000, 2),
('ISO', 'biblio', 5, 'Sughero espanso tostato', 0.05, 110, 0.040, 1800, 10),
('VAR', 'biblio', 1, 'Terra cruda (adobe)', 0.30, 1700, 0.80, 1000, 8),
('VAR', 'biblio', 2, 'Calce e canapa', 0.30, 400, 0.09, 1500, 5);

-- Masonry and floors given by surface mass and resistance of the listed thickness.
INSERT INTO materiali (cat, norma, ID, descr, spess, massaSup, res, C, mu) VALUES
-- UNI 10355
('MUR', '10355', 1, 'Muratura di mattoni pieni da 12 cm', 0.12, 215, 0.17, 840, 7),
('MUR', '10355', 2, 'Muratura di mattoni pieni da 25 cm', 0.25, 445, 0.35, 840, 7),
('MUR', '10355', 3, 'Muratura di mattoni semipieni da 25 cm', 0.25, 370, 0.44, 840, 7),
('MUR', '10355', 4, 'Tramezza di mattoni forati da 8 cm', 0.08, 62, 0.20, 840, 5),
('MUR', '10355', 5, 'Muratura di blocchi forati da 12 cm', 0.12, 90, 0.31, 840, 5),
('MUR', '10355', 6, 'Muratura di blocchi alveolati da 30 cm', 0.30, 255, 1.10, 1000, 10),
('SOL', '10355', 1, 'Solaio in laterocemento 12+4', 0.16, 230, 0.25, 840, 10),
('SOL', '10355', 2, 'Solaio in laterocemento 16+4', 0.20, 270, 0.30, 840, 10),
('SOL', '10355', 3, 'Solaio in laterocemento 20+4', 0.24, 300, 0.33, 840, 10),
('SOL', '10355', 4, 'Solaio in laterocemento 24+4', 0.28, 340, 0.36, 840, 10),
-- UNI/TR 11552
('SOL', '11552', 1, 'Solaio in laterocemento 16+4', 0.20, 270, 0.30, 840, 10),
('SOL', '11552', 2, 'Solaio in laterocemento 20+4', 0.24, 300, 0.33, 840, 10);

-- Air layers (UNI EN ISO 6946): unventilated resistance 0.18 m2K/W for horizontal flow.
INSERT INTO materiali (cat, norma, ID, descr, spess, rho, lambda, res, C, mu) VALUES
('INA', '6946', 1, 'Intercapedine d''aria non ventilata', 0.05, 1.23, 0.278, 0.18, 1008, 1),
('INA', '6946', 2, 'Intercapedine d''aria debolmente ventilata', 0.05, 1.23, 0.556, 0.09, 1008, 1),
('INA', '6946', 3, 'Intercapedine d''aria fortemente ventilata', 0.05, 1.23, 0, 0, 1008, 1);

UPDATE materiali SET rho = massaSup / spess, lambda = spess / res WHERE rho = 0;
UPDATE materiali SET massaSup = ROUND(spess * rho, 2), res = ROUND(spess / lambda, 4) WHERE massaSup = 0 AND cat <> 'INA';
UPDATE materiali SET massaSup = ROUND(spess * rho, 4) WHERE cat = 'INA';
UPDATE materiali SET C = C / 4186.8;

-- pareti11552: the UNI/TR 11552 structures. orient 1 wall, 0 roof, -1 floor (frmApriPar's
-- filters). spess m, massaSup kg/m2 and U W/m2K are worked out below from the layers, with
-- Rse 0.04 and Rsi 0.13 (wall), 0.10 (roof, upward flow), 0.17 (floor, downward flow).
CREATE TABLE pareti11552 (
    IDpar INTEGER PRIMARY KEY,
    descr VARCHAR(255),
    orient INTEGER DEFAULT 1,
    spess DOUBLE DEFAULT 0,
    massaSup DOUBLE DEFAULT 0,
    U DOUBLE DEFAULT 0
);

-- paretiMat: the layers, nr 1 outermost. C in J/kgK (unconverted, as in the user archive).
-- Air layers (INA) carry vent, areaVent and the emissivities; their lambda is spess / R.
CREATE TABLE paretiMat (
    IDpar INTEGER NOT NULL,
    nr INTEGER NOT NULL,
    cat VARCHAR(3),
    descr VARCHAR(255),
    spess DOUBLE DEFAULT 0,
    rho DOUBLE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    C DOUBLE DEFAULT 0,
    mu DOUBLE DEFAULT 0,
    vent TINYINT DEFAULT 0,
    areaVent DOUBLE DEFAULT 0,
    epsEst DOUBLE DEFAULT 0,
    epsInt DOUBLE DEFAULT 0,
    PRIMARY KEY (IDpar, nr)
);

INSERT INTO pareti11552 (IDpar, descr, orient) VALUES
(1, 'Muratura in mattoni pieni a due teste (25 cm), intonacata sulle due facce', 1),
(2, 'Muratura a cassa vuota in mattoni forati (8+8 cm) con intercapedine d''aria non ventilata', 1),
(3, 'Muratura in blocchi di laterizio alveolato (30 cm), intonacata sulle due facce', 1),
(4, 'Muratura in pietrame e malta (50 cm), intonacata sulle due facce', 1),
(5, 'Copertura piana in laterocemento (16+4 cm) con massetto e impermeabilizzazione', 0),
(6, 'Solaio su ambiente non riscaldato in laterocemento (20+4 cm) con pavimento in piastrelle', -1);

INSERT INTO paretiMat (IDpar, nr, cat, descr, spess, rho, lambda, C, mu) VALUES
(1, 1, 'INT', 'Intonaco di calce e cemento', 0.015, 1800, 0.90, 1000, 20),
(1, 2, 'MUR', 'Muratura in mattoni pieni', 0.25, 1800, 0.72, 840, 7),
(1, 3, 'INT', 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
(2, 1, 'INT', 'Intonaco di calce e cemento', 0.015, 1800, 0.90, 1000, 20),
(2, 2, 'MUR', 'Muratura in mattoni forati', 0.08, 775, 0.40, 840, 5),
(2, 4, 'MUR', 'Muratura in mattoni forati', 0.08, 775, 0.40, 840, 5),
(2, 5, 'INT', 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
(3, 1, 'INT', 'Intonaco di calce e cemento', 0.015, 1800, 0.90, 1000, 20),
(3, 2, 'MUR', 'Muratura in blocchi di laterizio alveolato', 0.30, 800, 0.25, 1000, 10),
(3, 3, 'INT', 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
(4, 1, 'INT', 'Intonaco di calce e cemento', 0.02, 1800, 0.90, 1000, 20),
(4, 2, 'MUR', 'Muratura in pietrame e malta', 0.50, 2000, 1.50, 1000, 20),
(4, 3, 'INT', 'Intonaco di calce e gesso', 0.02, 1400, 0.70, 1000, 10),
(5, 1, 'IMP', 'Membrana bituminosa', 0.004, 1100, 0.23, 1000, 50000),
(5, 2, 'CLS', 'Massetto in calcestruzzo', 0.05, 2000, 1.16, 1000, 70),
(5, 3, 'SOL', 'Solaio in laterocemento 16+4', 0.20, 1350, 0.667, 840, 10),
(5, 4, 'INT', 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
(6, 1, 'INT', 'Intonaco di calce e gesso', 0.015, 1400, 0.70, 1000, 10),
(6, 2, 'SOL', 'Solaio in laterocemento 20+4', 0.24, 1250, 0.727, 840, 10),
(6, 3, 'CLS', 'Massetto in calcestruzzo', 0.05, 2000, 1.16, 1000, 70),
(6, 4, 'PAV', 'Piastrelle in ceramica', 0.01, 2300, 1.00, 840, 200);

INSERT INTO paretiMat (IDpar, nr, cat, descr, spess, rho, lambda, C, mu, vent, areaVent, epsEst, epsInt) VALUES
(2, 3, 'INA', 'Intercapedine d''aria non ventilata', 0.10, 1.23, 0.556, 1008, 1, 0, 0, 0.9, 0.9);

UPDATE pareti11552 SET
    spess = ROUND((SELECT SUM(spess) FROM paretiMat m WHERE m.IDpar = pareti11552.IDpar), 4),
    massaSup = (SELECT SUM(spess * rho) FROM paretiMat m WHERE m.IDpar = pareti11552.IDpar),
    U = 1.0 / (0.04 + CASE WHEN orient > 0 THEN 0.13 WHEN orient = 0 THEN 0.10 ELSE 0.17 END
        + (SELECT SUM(spess / lambda) FROM paretiMat m WHERE m.IDpar = pareti11552.IDpar));
