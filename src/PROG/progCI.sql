-- Project template (PROG/progCI.mdb): every project saved to a .ci file is a fresh copy of it,
-- written by modIO.salvaProg and read by modIO.apriProg. prog holds one row with the project
-- name and climate choice, condInt the interior conditions (IDpar 0 for the project, n for wall
-- n), anagr the client data; the build adds pareti, paretiMat and controterra from
-- DATI/pareti.sql, as in the user archive. The columns modIO would otherwise ALTER in are
-- already there; every table starts empty.
CREATE TABLE prog (
    descr TEXT,
    IDcom INT DEFAULT 0,
    alt DOUBLE DEFAULT 0,
    sigla VARCHAR(2),
    siglaRif VARCHAR(2),
    indNorma TINYINT DEFAULT 1,
    indGG TINYINT DEFAULT 0
);
CREATE TABLE condInt (
    IDpar INT DEFAULT 0,
    bDefault TINYINT DEFAULT 0,
    tipoCondInt TINYINT DEFAULT 0,
    indClass TINYINT DEFAULT 0,
    Tint DOUBLE DEFAULT 0,
    PhiI DOUBLE DEFAULT 0,
    prodVap DOUBLE DEFAULT 0,
    vol DOUBLE DEFAULT 0,
    nCost TINYINT DEFAULT 0,
    ricAria DOUBLE DEFAULT 0,
    ricAria0 DOUBLE DEFAULT 0,
    ricAria1 DOUBLE DEFAULT 0,
    tipoAmbNrisc TINYINT DEFAULT 0,
    btr DOUBLE DEFAULT 1
);
CREATE TABLE anagr (
    committente TEXT,
    indirizzo TEXT,
    telefono TEXT,
    email TEXT,
    esecutore TEXT,
    commento TEXT
);
