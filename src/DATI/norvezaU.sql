-- User archive template (DATI/norvezaU.mdb, copied to Documents/NORVEZA on first start): the
-- user's materials, read and written by frmArchMat, frmParete and modIO through the Jet
-- stand-in, as creaTabMateriali makes them, empty. The build adds the structure tables of
-- DATI/pareti.sql.
CREATE TABLE materiali (
    ID INT DEFAULT 0,
    cat VARCHAR(3),
    azienda VARCHAR(255) DEFAULT 'UTE',
    descr VARCHAR(255),
    spess DOUBLE DEFAULT 0,
    rho DOUBLE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    c DOUBLE DEFAULT 0,
    mu DOUBLE DEFAULT 0,
    lambdaD DOUBLE DEFAULT 0,
    tipo INTEGER DEFAULT 0,
    Tprog DOUBLE DEFAULT 0,
    fT DOUBLE DEFAULT 0,
    W100 DOUBLE DEFAULT 0,
    URrif DOUBLE DEFAULT 0,
    Wrif DOUBLE DEFAULT 0,
    fw DOUBLE DEFAULT 0,
    URprog DOUBLE DEFAULT 0,
    rigDin DOUBLE DEFAULT 0,
    tipoIso BYTE DEFAULT 0
);
