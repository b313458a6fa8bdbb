-- A few sample rows, loaded by start.sh when the database has no insurances.
INSERT INTO insurer (ins_code, ins_desc) VALUES ('NIC', 'National Insurance Co.'), ('STH', 'Star Health')
    ON CONFLICT DO NOTHING;
INSERT INTO patient (pt_no, pt_name, pt_status) VALUES
    ('00001001', 'ANITA MENON', 'AD'), ('00001002', 'RAHUL VERMA', 'DISC'), ('00001003', 'Joseph Mathew', 'AD')
    ON CONFLICT DO NOTHING;
INSERT INTO patient_insurance (pt_no, ins_code, policy_no, ind_pfdate, ind_pto) VALUES
    ('00001001', 'NIC', 'NIC-4411', current_date - 200, current_date + 165),
    ('00001002', 'STH', 'STH-0907', current_date - 30, current_date + 335),
    ('00001003', 'NIC', 'NIC-5120', current_date - 400, current_date - 35);
