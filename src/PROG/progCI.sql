-- Project template (PROG/progCI.mdb): every project saved to a .ci file is a fresh copy of it,
-- written by modIO.salvaProg and read by modIO.apriProg. prog holds one row with the project
-- name and climate choice, condInt the interior conditions (IDpar 0 for the project, n for wall
-- n), anagr the client data; pareti, paretiMat and controterra are as in the user archive. The
-- columns modIO would otherwise ALTER in are already there; every table starts empty.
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
CREATE TABLE pareti (
    IDpar INT DEFAULT 0,
    cat VARCHAR(6),
    tipoDato TINYINT DEFAULT 0,
    tipo INT DEFAULT 0,
    indDB INT DEFAULT 0,
    indSpess INT DEFAULT 0,
    descr TEXT,
    descrDett TEXT,
    orient INT DEFAULT 0,
    bSupE TINYINT DEFAULT 4,
    bSupI TINYINT DEFAULT 0,
    spess DOUBLE DEFAULT 0,
    massaSup DOUBLE DEFAULT 0,
    U DOUBLE DEFAULT 0,
    indPte TINYINT DEFAULT 0,
    areaTot DOUBLE DEFAULT 0,
    chiInt DOUBLE DEFAULT 0,
    chiEst DOUBLE DEFAULT 0,
    indCol TINYINT DEFAULT 0,
    alpha DOUBLE DEFAULT 0,
    eps DOUBLE DEFAULT 0,
    incl DOUBLE DEFAULT 0,
    Rw DOUBLE DEFAULT 0,
    Lnw DOUBLE DEFAULT 0,
    datoAdd DOUBLE DEFAULT 0,
    tipoMass TINYINT DEFAULT 0,
    file VARCHAR(255),
    YieH DOUBLE DEFAULT 0,
    YieC DOUBLE DEFAULT 0,
    bIrr TINYINT DEFAULT 1,
    bChius TINYINT DEFAULT 0,
    formRw BYTE DEFAULT 0,
    descrMatRes TEXT
);
CREATE TABLE paretiMat (
    IDpar INT DEFAULT 0,
    nr INT DEFAULT 0,
    IDmat INT DEFAULT 0,
    cat VARCHAR(3),
    descr TEXT,
    spess DOUBLE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    rho DOUBLE DEFAULT 0,
    c DOUBLE DEFAULT 0,
    mu DOUBLE DEFAULT 0,
    epsInt DOUBLE DEFAULT 0,
    epsEst DOUBLE DEFAULT 0,
    vent TINYINT DEFAULT 0,
    areaVent DOUBLE DEFAULT 0,
    bUte TINYINT DEFAULT 0,
    rigDin2 DOUBLE DEFAULT 0
);
CREATE TABLE controterra (
    IDpar INTEGER DEFAULT 0,
    bVesp BYTE DEFAULT 0,
    P DOUBLE DEFAULT 0,
    z DOUBLE DEFAULT 0,
    h DOUBLE DEFAULT 0,
    spess DOUBLE DEFAULT 0,
    area DOUBLE DEFAULT 0,
    Upav DOUBLE DEFAULT 0,
    tipoTerr BYTE DEFAULT 0,
    lambda DOUBLE DEFAULT 0,
    tipoScherm BYTE DEFAULT 0,
    fw DOUBLE DEFAULT 0,
    eps DOUBLE DEFAULT 0,
    Vvent DOUBLE DEFAULT 0
);
