-- A small sample: outlets, the procedures of two hospitals (H01, H02), frequencies,
-- and inpatient IP0001 (patient PT0001, doctor DR001) with three schedules.
INSERT INTO outlets (ou_code, ouc_desc) VALUES
    ('OU01', 'Ward 3 Nursing Station'),
    ('OU02', 'Physiotherapy'),
    ('OU03', 'Respiratory Therapy'),
    ('OU04', 'Wound Care Unit');

INSERT INTO procedures (pd_code, mh_code, pdc_desc, ou_code) VALUES
    ('PD001', 'H01', 'Wound Dressing', 'OU04'),
    ('PD001', 'H02', 'Wound Dressing', 'OU01'),
    ('PD002', 'H01', 'Nebulization', 'OU03'),
    ('PD002', 'H02', 'Nebulization', 'OU01'),
    ('PD003', 'H01', 'Chest Physiotherapy', 'OU02'),
    ('PD004', 'H01', 'Catheter Care', 'OU01'),
    ('PD005', 'H01', 'Blood Glucose Monitoring', 'OU01'),
    ('PD006', 'H02', 'Tracheostomy Care', 'OU03');

INSERT INTO frequencies (fm_code, fmc_desc) VALUES
    ('F01', 'Once a day'),
    ('F02', 'Twice a day'),
    ('F03', 'Three times a day');

INSERT INTO frequency_times (fm_code, fmn_slno, fmc_desc, fmn_time) VALUES
    ('F01', 1, 'Morning', '09:00'),
    ('F02', 1, 'Morning', '08:00'),
    ('F02', 2, 'Night', '20:00'),
    ('F03', 1, 'Morning', '08:00'),
    ('F03', 2, 'Afternoon', '14:00'),
    ('F03', 3, 'Night', '20:00');

INSERT INTO procedure_schedules (pnc_slno, pr_slno, ip_no, pt_no, do_code, pd_code, mh_code, fm_code, ou_code, lbou_code,
                                 user_code, pnd_date_time, pnn_days, pnn_givedays) VALUES
    (1, 1, 'IP0001', 'PT0001', 'DR001', 'PD001', 'H01', 'F02', 'OU01', 'OU04', 'N001', current_date - 1 + time '08:00', 3, 0),
    (2, 1, 'IP0001', 'PT0001', 'DR001', 'PD003', 'H01', 'F01', 'OU01', 'OU02', 'N001', current_date - 1 + time '09:00', 5, 1),
    (3, 1, 'IP0001', 'PT0001', 'DR001', 'PD002', 'H01', 'F03', 'OU01', 'OU03', 'N001', current_date + time '08:00', 2, 0);
SELECT setval('procedure_schedules_pnc_slno_seq', 3);

INSERT INTO procedure_schedule_times (pnc_slno, pst_slno, pst_time)
SELECT s.pnc_slno, t.fmn_slno, t.fmn_time FROM procedure_schedules s JOIN frequency_times t ON t.fm_code = s.fm_code;

INSERT INTO procedure_marking (pnc_slno, pst_slno, marked_at, user_code) VALUES
    (2, 1, current_date - 1 + time '09:05', 'N001');
