-- STAND-IN: sample master rows that the other hospital modules (registration, doctors, schemes, accounts) keep.
INSERT INTO hospital_settings (mh_code, hsc_central, hsn_decimal, hsc_faposting, hsd_fapostdate) VALUES ('MH01', false, 2, 'N', NULL);
INSERT INTO users VALUES ('U01', 'CLERK ONE'), ('U02', 'CLERK TWO');
INSERT INTO billing_code (bl_code, blc_desc, blc_alias, blc_collbill, bln_lastno) VALUES ('CAS', 'Casualty Procedures', 'CA', 'N', 1000), ('OPB', 'OP Billing', 'OP', 'N', 500);
INSERT INTO counter VALUES ('CN01', 'Casualty Counter 1', 'CAS'), ('CN02', 'OP Counter', 'OPB');
INSERT INTO salutation VALUES ('S1', 'Mr.'), ('S2', 'Mrs.'), ('S3', 'Ms.');
INSERT INTO patient_type VALUES ('GEN', 'General'), ('STF', 'Staff');
INSERT INTO department VALUES ('EMR', 'Emergency'), ('ORT', 'Orthopaedics');
INSERT INTO doctor VALUES ('D01', 'DR. ANIL KUMAR', 'SP1', 'EMR', 'Y'), ('D02', 'DR. BEENA MATHEW', 'SP2', 'ORT', 'Y'), ('D03', 'DR. CYRIL JOSEPH', 'SP1', 'EMR', 'N');
INSERT INTO patient VALUES
    ('P0001', 'S1', 'JOHN VARGHESE', 'GEN', 'D01', NULL),
    ('P0002', 'S2', 'MARY THOMAS', 'GEN', 'D02', 'P0002'),
    ('P0003', 'S3', 'ANNA GEORGE', 'STF', 'D01', 'P0003'),
    ('P0004', 'S1', 'RAJU NAIR', 'GEN', NULL, 'P0004');
INSERT INTO disc_limit VALUES ('P0002', 500, 0, current_date + 365), ('P0003', 100, 100, current_date + 365), ('P0004', 300, 0, current_date - 1);
INSERT INTO scheme VALUES ('SC01', 'Star Health Insurance');
INSERT INTO patient_scheme (pt_no, sc_code, insd_from, insd_to) VALUES ('P0001', 'SC01', current_date - 30, current_date + 335);
INSERT INTO procedure VALUES ('PR01', 'DRESSING SMALL', 'MH01', 150), ('PR02', 'SUTURING', 'MH01', 400), ('PR03', 'NEBULIZATION', 'MH01', 120), ('PR04', 'PLASTER APPLICATION', 'MH02', 900);
INSERT INTO scheme_rate VALUES ('SC01', 'PR02', 350);
INSERT INTO disc_authority VALUES ('DA1', 'MEDICAL SUPERINTENDENT'), ('DA2', 'CHIEF ACCOUNTANT');
INSERT INTO visit (pt_no, vsd_date, vsc_billed) VALUES ('P0001', current_date, 'N'), ('P0002', current_date, 'N');
