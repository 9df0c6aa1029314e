-- The nursing station's procedure scheduling tables (PostgreSQL).
DROP TABLE IF EXISTS procedure_marking, procedure_schedule_times, procedure_schedules,
    frequency_times, frequencies, procedures, outlets CASCADE;

CREATE TABLE outlets (
    ou_code  varchar(10) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL
);

-- Each hospital (mh_code) has its own procedures, each done by one of the outlets.
CREATE TABLE procedures (
    pd_code  varchar(10) NOT NULL,
    mh_code  varchar(10) NOT NULL,
    pdc_desc varchar(100) NOT NULL,
    ou_code  varchar(10) NOT NULL REFERENCES outlets,
    PRIMARY KEY (pd_code, mh_code)
);

CREATE TABLE frequencies (
    fm_code  varchar(10) PRIMARY KEY,
    fmc_desc varchar(100) NOT NULL
);

-- The doses of a frequency, each at its time of day.
CREATE TABLE frequency_times (
    fm_code  varchar(10) NOT NULL REFERENCES frequencies,
    fmn_slno int NOT NULL,
    fmc_desc varchar(100) NOT NULL,
    fmn_time time NOT NULL,
    PRIMARY KEY (fm_code, fmn_slno)
);

-- pnc_completed: 'N' while the schedule runs, 'Y' once stopped.
CREATE TABLE procedure_schedules (
    pnc_slno      serial PRIMARY KEY,
    pr_slno       int NOT NULL,
    ip_no         varchar(20) NOT NULL,
    pt_no         varchar(20) NOT NULL,
    do_code       varchar(20) NOT NULL,
    pd_code       varchar(10) NOT NULL,
    mh_code       varchar(10) NOT NULL,
    fm_code       varchar(10) NOT NULL REFERENCES frequencies,
    ou_code       varchar(10),
    lbou_code     varchar(10) NOT NULL REFERENCES outlets,
    user_code     varchar(20) NOT NULL,
    pnd_date_time timestamp NOT NULL,
    pnn_days      int NOT NULL,
    pnn_givedays  int NOT NULL DEFAULT 0,
    pnc_completed char(1) NOT NULL DEFAULT 'N',
    billed        char(1) NOT NULL DEFAULT 'N',
    FOREIGN KEY (pd_code, mh_code) REFERENCES procedures
);

-- The dose times of a schedule, each day.
CREATE TABLE procedure_schedule_times (
    pnc_slno int NOT NULL REFERENCES procedure_schedules ON DELETE CASCADE,
    pst_slno int NOT NULL,
    pst_time time NOT NULL,
    PRIMARY KEY (pnc_slno, pst_slno)
);

-- Doses given: the marking screen writes them, this page only reads them.
CREATE TABLE procedure_marking (
    pnc_slno  int NOT NULL REFERENCES procedure_schedules,
    pst_slno  int NOT NULL,
    marked_at timestamp NOT NULL,
    user_code varchar(20) NOT NULL
);
