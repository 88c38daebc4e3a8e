-- Products database (DATI/norveza.mdb), opened as connCI: the CIS products listed by frmParete
-- and read by modIO.apriMateriale. C is stored in kcal/(kg K) (apriMateriale multiplies it by
-- CalToJ). A multi-layer product has a row with nr 0 for the whole product, stored first, and one
-- row per layer with nr 1, 2, ... (outside to inside), all under the same cat and ID.
CREATE TABLE materiali (
    ID INT DEFAULT 0,
    cat VARCHAR(3),
    nr INT DEFAULT 0,
    descr VARCHAR(255),
    spess DOUBLE DEFAULT 0,
    rho DOUBLE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    c DOUBLE DEFAULT 0,
    mu DOUBLE DEFAULT 0
);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (1, 'CIS', 0, 'Pannello in EPS con grafite', 0.10, 15, 0.031, 0.346, 40);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (2, 'CIS', 0, 'Pannello in lana di roccia ad alta densità', 0.08, 100, 0.035, 0.246, 1);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (3, 'CIS', 0, 'Pannello in fibra di legno', 0.06, 160, 0.040, 0.502, 5);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (4, 'CIS', 0, 'Pannello in poliuretano espanso con rivestimento', 0.08, 35, 0.022, 0.334, 60);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (5, 'CIS', 0, 'Controparete isolante EPS 50 mm + cartongesso 12,5 mm', 0.0625, 156, 0.041, 0.247, 50);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (5, 'CIS', 1, 'EPS 100', 0.05, 15, 0.034, 0.346, 60);
INSERT INTO materiali (ID, cat, nr, descr, spess, rho, lambda, c, mu) VALUES (5, 'CIS', 2, 'Lastra in cartongesso', 0.0125, 720, 0.21, 0.239, 10);
