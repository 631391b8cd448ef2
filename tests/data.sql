-- Test data: loaded into the portal database before the tests run (replaces what is there).
DELETE FROM portal_user_insurance;
DELETE FROM portal_user;
DELETE FROM insurance_policy;
DELETE FROM insurance_company;
DELETE FROM portal_message;
DELETE FROM portal_settings;
DELETE FROM hospital;

INSERT INTO hospital (HospitalCode, HospitalName) VALUES ('H01', 'ST. LUKE GENERAL HOSPITAL'), ('H02', 'north clinic');
INSERT INTO portal_settings (MH_CODE, PSC_DEFAULTHOSPITAL, PSC_DEFPORTALUSCODE) VALUES ('H01', 'N', 'WEB01'), ('H02', 'Y', 'WEB02');

INSERT INTO portal_user (PUN_CODE, PUN_USERNAME, PUN_MOBILE, PUN_PASSWORD, PUN_PATIENTNO, PUN_DISPLAYNAME, PUN_BALANCE) VALUES
    (1, 'amina', '0501110001', 'Secret-1', 'P1001', 'Amina Rahman', 120.50),
    (2, 'omar', '0501110002', 'Secret-2', 'P1002', 'Omar Haddad', 0),
    (3, 'supervisor', '0501110003', 'Secret-3', 'P1003', 'Supervisor', 0),
    (4, 'layla', '0501110004', 'Secret-4', 'P1004', 'Layla Nasser', 0);

INSERT INTO insurance_company (PIC_CODE, PIC_DESC) VALUES ('AXA', 'Axa Gulf'), ('DAM', 'Daman Health');
INSERT INTO insurance_policy (PPC_CODE, PIC_CODE, PPC_DESC, PPC_OP, PPC_IP) VALUES
    ('AXA-GOLD', 'AXA', 'Axa Gold Network', 'Y', 'Y'),
    ('AXA-OP', 'AXA', 'Axa Outpatient Network', 'Y', 'N'),
    ('DAM-IP', 'DAM', 'Daman Inpatient Network', 'N', 'Y');

INSERT INTO portal_user_insurance (PIC_SLNO, PUN_SLNO, US_CODE, PIC_CODE, PPC_CODE, PIC_SELECTED) VALUES
    (1, 1, 'WEB02', 'AXA', 'AXA-GOLD', 'N'),
    (2, 1, 'WEB02', 'DAM', 'DAM-IP', 'N'),
    (3, 3, 'WEB02', 'AXA', 'AXA-OP', 'N'),
    (4, 4, 'WEB02', 'DAM', 'DAM-IP', 'N');

INSERT INTO portal_message (PM_KEY, PM_TEXT) VALUES
    ('PATIENT PORTAL INSURANCE SELECTON MESSAGE', 'Choose the network printed on your insurance card.'),
    ('PATIENT PORTAL INSURANCE MESSAGE', 'Please bring your insurance card to the reception desk.');
