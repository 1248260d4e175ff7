-- Schema and seed data of the accident register cum wound certificate. Loading it again changes nothing.
-- Columns of accidentreg and policeintimation are named after the properties of their DTOs.

CREATE TABLE IF NOT EXISTS hospital (
    hocode text PRIMARY KEY,
    honame text NOT NULL
);

CREATE TABLE IF NOT EXISTS appuser (
    hocode text NOT NULL REFERENCES hospital,
    usercode text NOT NULL,
    username text NOT NULL,
    PRIMARY KEY (hocode, usercode)
);

CREATE TABLE IF NOT EXISTS usermenu (
    hocode text NOT NULL,
    usercode text NOT NULL,
    cmenu_module text NOT NULL,
    cmenu_type text NOT NULL,
    cmenu_parent text NOT NULL DEFAULT '',
    cmenu_uniqueid text NOT NULL,
    PRIMARY KEY (hocode, usercode, cmenu_module, cmenu_type, cmenu_uniqueid),
    FOREIGN KEY (hocode, usercode) REFERENCES appuser
);

CREATE TABLE IF NOT EXISTS doctor (
    docode text PRIMARY KEY,
    doname text NOT NULL
);

CREATE TABLE IF NOT EXISTS accidentreg (
    arslno serial PRIMARY KEY,
    wcno integer NOT NULL UNIQUE,
    ptno text NOT NULL,
    vscipno text NOT NULL,
    docode text NOT NULL,
    opip text NOT NULL,
    doi date,
    dtexam timestamp,
    idf1 text,
    idf2 text,
    whombrt text,
    cause text,
    clinicalinj text,
    invgst text,
    injuryopinion text,
    medofficer text,
    med_docode text,
    issuedto text,
    reqno text,
    station text,
    sheets text,
    dying boolean NOT NULL DEFAULT false,
    police boolean NOT NULL DEFAULT false,
    policerptno text,
    policestation text,
    infodate timestamp,
    howpoliceinformed text,
    pminform boolean NOT NULL DEFAULT false,
    pminformplace text,
    acceplace text,
    discondition text,
    diagnosis text,
    wponorpoisn text,
    remarks text,
    natureinjuri text,
    admdate timestamp,
    disdate timestamp,
    paytype text,
    payno text,
    approvedocode text,
    cancelreason text,
    UNIQUE (ptno, vscipno, docode, opip)
);

CREATE TABLE IF NOT EXISTS policeintimation (
    piptno text NOT NULL,
    pivscipno text NOT NULL,
    pidocode text NOT NULL,
    pirefno text NOT NULL,
    pito text,
    pidate timestamp,
    pioption text,
    pidata1 text,
    pidata2 text,
    PRIMARY KEY (piptno, pivscipno, pidocode)
);

INSERT INTO hospital VALUES ('HO1', 'General Hospital') ON CONFLICT DO NOTHING;
INSERT INTO appuser VALUES ('HO1', 'ADMIN', 'Administrator'), ('HO1', 'NURSE', 'Staff Nurse') ON CONFLICT DO NOTHING;
INSERT INTO usermenu (hocode, usercode, cmenu_module, cmenu_type, cmenu_uniqueid)
VALUES ('HO1', 'ADMIN', 'WE', 'S', 'ACCWNDREGAPPRCAN') ON CONFLICT DO NOTHING;
INSERT INTO doctor VALUES ('D001', 'Dr. Anita Menon'), ('D002', 'Dr. Rajesh Kumar'), ('D003', 'Dr. Suresh Nair')
ON CONFLICT DO NOTHING;
