-- Sample data to try the page with; the start script loads it into an empty database.
INSERT INTO hospital VALUES ('H1', 'Mes Medical College Hospital');
INSERT INTO users VALUES ('U1', 'Anna Joseph', 'H1', 'MB'), ('U2', 'Ravi Kumar', 'H1', 'MB');
INSERT INTO user_rights VALUES ('U1', 'LR', 'ALLOW_LABTECH_CHANGE'), ('U1', 'LR', 'PROVI_RESULTMARK_INENTRY'),
    ('U1', 'LR', 'DIRCT_APRO_MICROBIO_ENTRY'), ('U1', 'LR', 'ALLOW_TO_VIEW_HIDDEN_RESU');
INSERT INTO lab_parameter VALUES ('H1', 'MB', 'Y', 'Y');
INSERT INTO lab_technician VALUES ('LT1', 'Anna Joseph', 'U1'), ('LT2', 'Ravi Kumar', 'U2');
INSERT INTO procedure VALUES ('CSU', 'Culture & Sensitivity - Urine', 'MIC', 'L'),
    ('CSB', 'Culture & Sensitivity - Blood', 'MIC', 'L'), ('CBC', 'Complete Blood Count', 'HAE', 'N');
INSERT INTO specimen VALUES ('SP1', 'Urine'), ('SP2', 'Blood'), ('SP3', 'Pus');
INSERT INTO investigation VALUES ('IN1', 'Aerobic culture'), ('IN2', 'Anaerobic culture');
INSERT INTO organism VALUES ('OR1', 'Escherichia coli'), ('OR2', 'Klebsiella pneumoniae'),
    ('OR3', 'Staphylococcus aureus'), ('OR4', 'Pseudomonas aeruginosa');
INSERT INTO growth VALUES ('GR1', 'Scanty growth'), ('GR2', 'Moderate growth'), ('GR3', 'Heavy growth');
INSERT INTO antibiotic VALUES ('AB1', 'Amikacin', 17), ('AB2', 'Ampicillin', 17), ('AB3', 'Ciprofloxacin', 21),
    ('AB4', 'Gentamicin', 15), ('AB5', 'Nitrofurantoin', 17);
INSERT INTO bill VALUES
    ('1001', 'BL/24/1001', 'H1', 'PT0042', 'Mr', 'Joseph Thomas', 'M', 34, 2, 0, 'Dr. Meera Nair', 'O', 'GE',
     '2026-12-14 09:30', '2026-12-14 09:45'),
    ('1002', 'BL/24/1002', 'H1', 'PT0043', 'Mrs', 'Lakshmi Menon', 'F', 61, 0, 0, 'Dr. Arun Das', 'I', 'VI',
     '2026-12-14 10:10', NULL);
INSERT INTO test_result (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub, lb_code, smc_slno, smc_date, tsc_worklistno) VALUES
    ('1001', '1', 'CSU', 'CSU', 'MB', 'S5001', '2026-12-14 09:50', 'W12'),
    ('1001', '2', 'CBC', 'CBC', 'MB', 'S5002', NULL, NULL),
    ('1002', '1', 'CSB', 'CSB', 'MB', 'S5003', NULL, 'W13');
