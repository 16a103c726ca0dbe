-- The patient portal's tables that the profile page reads and writes, its settings and one sample portal user (PostgreSQL).

CREATE TABLE hospital (
    ho_code varchar(10) PRIMARY KEY,
    ho_name varchar(100) NOT NULL
);

-- Portal settings per hospital: Y or N.
CREATE TABLE portal_settings (
    psc_hocode varchar(10) PRIMARY KEY REFERENCES hospital,
    psc_distributed char(1) NOT NULL DEFAULT 'N',
    psc_payment char(1) NOT NULL DEFAULT 'N',
    psc_insurance char(1) NOT NULL DEFAULT 'N',
    psc_otpgenerationreq char(1) NOT NULL DEFAULT 'N'
);

-- The hospital's named parameters, such as the SMS gateway's URL.
CREATE TABLE hospital_param (
    hp_hocode varchar(10) REFERENCES hospital,
    paramname varchar(100),
    paramvalue varchar(500),
    PRIMARY KEY (hp_hocode, paramname)
);

-- The hospital's messages shown to portal users, by name.
CREATE TABLE portal_message (
    pm_name varchar(100) PRIMARY KEY,
    pm_text varchar(2000) NOT NULL
);

CREATE TABLE doctor (
    do_code varchar(10) PRIMARY KEY,
    do_name varchar(100) NOT NULL,
    do_active char(1) NOT NULL DEFAULT 'Y'
);

-- puc_regmode: P registered on the portal, H registered at the hospital.
CREATE TABLE portal_user (
    pun_code varchar(40) PRIMARY KEY,
    puc_ptno varchar(20),
    puc_displayname varchar(50),
    puc_familyname varchar(300),
    puc_mobile varchar(50),
    puc_email varchar(50),
    puc_civilcardno varchar(50),
    puc_docode varchar(10) REFERENCES doctor,
    pud_regdate date NOT NULL DEFAULT current_date,
    puc_regmode char(1) NOT NULL DEFAULT 'P',
    pun_balance numeric(12,2) NOT NULL DEFAULT 0,
    puc_mobilenoverified char(1) NOT NULL DEFAULT 'N',
    puc_password varchar(50)
);

CREATE TABLE linked_patient (
    lp_slno serial PRIMARY KEY,
    lp_puncode varchar(40) NOT NULL REFERENCES portal_user,
    lp_ptno varchar(20),
    lp_name varchar(100) NOT NULL
);

CREATE TABLE appointment (
    ap_slno serial PRIMARY KEY,
    ap_puncode varchar(40) NOT NULL REFERENCES portal_user,
    ap_docode varchar(10) REFERENCES doctor,
    ap_date timestamp NOT NULL,
    ap_status varchar(20) NOT NULL DEFAULT 'Booked'
);

CREATE TABLE insurance_company (
    pic_code varchar(10) PRIMARY KEY,
    pic_desc varchar(100) NOT NULL
);

-- An insurance company's networks, with the outpatient and inpatient cover.
CREATE TABLE insurance_policy (
    ppc_code varchar(10) PRIMARY KEY,
    ppc_piccode varchar(10) NOT NULL REFERENCES insurance_company,
    ppc_desc varchar(100) NOT NULL,
    ppc_op char(1) NOT NULL DEFAULT 'N',
    ppc_ip char(1) NOT NULL DEFAULT 'N'
);

-- A portal user's insurances; the last one saved is the current one.
CREATE TABLE portal_insurance (
    pic_slno serial PRIMARY KEY,
    pi_puncode varchar(40) NOT NULL REFERENCES portal_user,
    pi_piccode varchar(10) NOT NULL REFERENCES insurance_company,
    pi_ppccode varchar(10) NOT NULL REFERENCES insurance_policy,
    pi_uscode varchar(40),
    pi_savedon timestamp NOT NULL DEFAULT clock_timestamp()
);

INSERT INTO hospital VALUES ('HO1', 'Sample General Hospital');
INSERT INTO portal_settings VALUES ('HO1', 'N', 'Y', 'Y', 'Y');
INSERT INTO hospital_param VALUES ('HO1', 'SMS GATEWAY URL', 'http://127.0.0.1:8092/sms');
INSERT INTO portal_message VALUES
    ('PATIENT PORTAL INSURANCE SELECTON MESSAGE', 'Please bring your insurance card to the reception on your next visit.'),
    ('PATIENT PORTAL INSURANCE MESSAGE', 'If your insurance is not on the list, please contact the hospital''s insurance desk.');
INSERT INTO doctor VALUES
    ('D01', 'Dr. Amal Haddad', 'Y'),
    ('D02', 'Dr. Omar Saleh', 'Y'),
    ('D03', 'Dr. Lina Farouk', 'N');
INSERT INTO insurance_company VALUES ('IC1', 'Gulf Health Insurance'), ('IC2', 'Oasis Care');
INSERT INTO insurance_policy VALUES
    ('N11', 'IC1', 'Gulf Basic', 'Y', 'N'),
    ('N12', 'IC1', 'Gulf Premium', 'Y', 'Y'),
    ('N21', 'IC2', 'Oasis Standard', 'N', 'Y');

INSERT INTO portal_user (pun_code, puc_ptno, puc_displayname, puc_familyname, puc_mobile, puc_email, puc_civilcardno,
                         puc_docode, pud_regdate, puc_regmode, pun_balance, puc_mobilenoverified, puc_password)
VALUES ('PU0001', 'PT1001', 'Sara', 'Khalid', '0501234567', 'sara@example.com', '784-1985-1234567-1',
        'D01', '2015-01-12', 'H', 250.00, 'N', 'changeme');
INSERT INTO linked_patient (lp_puncode, lp_ptno, lp_name) VALUES ('PU0001', 'PT1002', 'Yousef Khalid');
INSERT INTO appointment (ap_puncode, ap_docode, ap_date) VALUES
    ('PU0001', 'D01', current_date - 30),
    ('PU0001', 'D02', current_date + 7);
INSERT INTO portal_insurance (pi_puncode, pi_piccode, pi_ppccode, pi_uscode) VALUES ('PU0001', 'IC1', 'N11', 'PU0001');
