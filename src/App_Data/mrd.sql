-- MRD database: patients searched by the MRD home page, and the doctors that users work with

CREATE TABLE patient (
    pt_no           varchar(10) PRIMARY KEY,
    ptc_mrdserno    varchar(20),
    ptc_salutation  varchar(10),
    ptc_ptname      varchar(40),
    ptc_sex         char(1),
    ptd_dob         date,
    ptc_mobile      varchar(25),
    ptc_email       varchar(70),
    ptc_nationality varchar(20),
    ptc_photo       varchar(100),
    ptc_ipnumber    varchar(20),
    vsc_slno        varchar(20),
    ptc_docode      varchar(10)
);

CREATE TABLE doctor (
    doc_code  varchar(10) PRIMARY KEY,
    doc_name  varchar(40),
    ho_code   varchar(10),
    user_code varchar(20)
);

INSERT INTO patient VALUES
('0000000001', 'MRD1001', 'MR.',  'JOHN MATHEW',     'M', '1980-05-12', '+971501000001', 'john.mathew@mail.com',   'INDIAN', '0000000001.png', 'IP1001', 'V1001'),
('0000000002', 'MRD1002', 'MRS.', 'MARY JOSEPH',     'F', '1975-11-03', '+971501000002', 'mary.joseph@mail.com',   'INDIAN', NULL, NULL, NULL),
('0000000003', 'MRD1003', 'MR.',  'RAHUL NAIR',      'M', '1990-01-25', '+971501000003', 'rahul.nair@mail.com',    'INDIAN', NULL, 'IP1003', NULL),
('0000000004', 'MRD1004', 'MS.',  'ANITA MENON',     'F', '1988-07-19', '+971501000004', 'anita.menon@mail.com',   'INDIAN', NULL, NULL, NULL),
('0000000005', 'MRD1005', 'MR.',  'SURESH KUMAR',    'M', '1965-03-08', '+971501000005', 'suresh.kumar@mail.com',  'INDIAN', NULL, NULL, NULL),
('0000000006', 'MRD1006', 'MRS.', 'LATHA PILLAI',    'F', '1970-09-30', '+971501000006', 'latha.pillai@mail.com',  'INDIAN', NULL, NULL, NULL),
('0000000007', 'MRD1007', 'MR.',  'ARUN GEORGE',     'M', '1995-12-14', '+971501000007', 'arun.george@mail.com',   'INDIAN', NULL, NULL, NULL),
('0000000008', 'MRD1008', 'MS.',  'DIVYA THOMAS',    'F', '1992-04-22', '+971501000008', 'divya.thomas@mail.com',  'INDIAN', NULL, NULL, NULL),
('0000000009', 'MRD1009', 'MR.',  'VINOD VARGHESE',  'M', '1983-06-05', '+971501000009', 'vinod.varghese@mail.com','INDIAN', NULL, NULL, NULL),
('0000000010', 'MRD1010', 'MRS.', 'REKHA DAS',       'F', '1978-02-17', '+971501000010', 'rekha.das@mail.com',     'INDIAN', NULL, NULL, NULL),
('0000000011', 'MRD1011', 'MR.',  'AJAY SHARMA',     'M', '1986-10-11', '+971501000011', 'ajay.sharma@mail.com',   'INDIAN', NULL, NULL, NULL),
('0000000012', 'MRD1012', 'MS.',  'PRIYA IYER',      'F', '1999-08-28', '+971501000012', 'priya.iyer@mail.com',    'INDIAN', NULL, NULL, NULL),
('0000000013', 'MRD1013', 'MR.',  'KIRAN RAO',       'M', '1972-01-09', '+971501000013', 'kiran.rao@mail.com',     'INDIAN', NULL, NULL, NULL),
('0000000014', 'MRD1014', 'MR.',  'AHMED KHAN',      'M', '1960-12-01', '+971502000014', 'ahmed.khan@mail.com',    'EMIRATI', NULL, NULL, NULL);

INSERT INTO doctor VALUES
('D001', 'DR. SAMUEL JACOB', 'H1', 'ADMIN'),
('D002', 'DR. FATIMA ALI',   'H1', 'ADMIN'),
('D003', 'DR. OMAR HASSAN',  'H2', 'ADMIN');

-- each patient's doctor, by whose name the page's doctor field searches
UPDATE patient SET ptc_docode = 'D001' WHERE pt_no IN ('0000000001', '0000000003', '0000000005');
UPDATE patient SET ptc_docode = 'D002' WHERE pt_no IN ('0000000002', '0000000008');
UPDATE patient SET ptc_docode = 'D003' WHERE pt_no = '0000000014';
