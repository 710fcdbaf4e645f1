-- Test data: each test signs in with its own hospital code. It empties the tables first.
TRUNCATE ip_charge, pan_assessment, ip_admission, ptc_patient, rcc_roomcategory;
INSERT INTO rcc_roomcategory VALUES ('GW', 'General Ward');
-- One admission a row: its hospital, whether it pays cash, the estimate and approval of its final
-- assessment, the charges posted today and tomorrow, and whether it is discharged.
CREATE TEMP TABLE t (ho text, ip text, cash char(1), est numeric, appr numeric, today numeric, later numeric, discharged boolean);
INSERT INTO t VALUES
    ('CA', 'CA1', 'Y', 1000, NULL, 1500, 0, false),   -- listed: estimate below the running amount
    ('CA', 'CA2', 'Y', 1500, NULL, 1500, 0, false),   -- estimate equals the running amount
    ('CA', 'CA3', 'Y', 500, NULL, 400, 600, false),   -- above the estimate only with tomorrow's charges
    ('CA', 'CA4', 'Y', 100, NULL, 1000, 0, true),     -- discharged
    ('CA', 'CA5', 'Y', 5000, NULL, 2000, 0, false),   -- only its earlier assessment is below
    ('CA', 'CA6', 'Y', 200, NULL, 300, 0, false),     -- listed
    ('CA', 'CA7', 'N', 100, 100, 1000, 0, false),     -- not cash
    ('XX', 'XX1', 'Y', 100, NULL, 1000, 0, false),    -- another hospital's
    ('CR', 'CR1', 'N', 5000, 100, 1000, 0, false),    -- listed: approval below the running amount
    ('CR', 'CR2', 'N', 100, NULL, 1000, 0, false),    -- no approval
    ('CR', 'CR3', 'N', 100, 1000, 1000, 0, false),    -- approval equals the running amount
    ('CR', 'CR4', 'N', 100, 100, 50, 1000, false),    -- above the approval only with tomorrow's charges
    ('CR', 'CR5', 'Y', 100, 100, 1000, 0, false),     -- cash
    ('BK', 'BK1', 'Y', 100, NULL, 1000, 0, false),
    ('BK', 'BK2', 'N', 100, 100, 1000, 0, false),
    ('NA', 'NA1', 'Y', 100, NULL, 1000, 0, false),
    ('EM', 'EM1', 'Y', 1500, NULL, 1500, 0, false),  -- in-patient not listed
    ('ER', 'ER1', 'Y', NULL, NULL, 1000, 0, false);   -- no estimate to compare
INSERT INTO t SELECT 'PG', 'PG' || lpad(n::text, 2, '0'), 'Y', 100, NULL, 1000, 0, false FROM generate_series(1, 17) n;
INSERT INTO ptc_patient SELECT 'P' || ip, 'Patient ' || ip FROM t;
INSERT INTO ip_admission SELECT ip, 'P' || ip, ho, 'GW', CASE WHEN discharged THEN current_date END FROM t;
INSERT INTO pan_assessment SELECT 'A' || ip, ip, current_date, 'N', cash, est, est, 3, appr FROM t;
INSERT INTO pan_assessment VALUES ('A0CA5', 'CA5', current_date - 1, 'Y', 'Y', 100, 100, 2, NULL);
INSERT INTO ip_charge SELECT ip, current_date, today FROM t;
INSERT INTO ip_charge SELECT ip, current_date + 1, later FROM t;
