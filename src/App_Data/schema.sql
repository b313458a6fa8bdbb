-- The tables that the Insurance Closing page lists and closes. Safe to run again.
CREATE TABLE IF NOT EXISTS insurer (
    ins_code varchar(10) PRIMARY KEY,
    ins_desc varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS patient (
    pt_no varchar(8) PRIMARY KEY,
    pt_name varchar(100) NOT NULL,
    pt_status varchar(4) NOT NULL CHECK (pt_status IN ('AD', 'DISC'))
);

CREATE TABLE IF NOT EXISTS patient_insurance (
    ins_slno serial PRIMARY KEY,
    pt_no varchar(8) NOT NULL REFERENCES patient,
    ins_code varchar(10) NOT NULL REFERENCES insurer,
    policy_no varchar(30) NOT NULL,
    ind_pfdate date NOT NULL,
    ind_pto date NOT NULL
);

-- An insurance is closed once: by the hospital and user of the Session, on closed_on.
CREATE TABLE IF NOT EXISTS insurance_closing (
    ins_slno integer PRIMARY KEY REFERENCES patient_insurance,
    pt_no varchar(8) NOT NULL REFERENCES patient,
    mh_code varchar(10) NOT NULL,
    us_code varchar(20) NOT NULL,
    valid_upto date NOT NULL,
    closed_on date NOT NULL DEFAULT current_date
);
