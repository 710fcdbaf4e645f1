-- The tables and columns that PAssessmentBLL reads.
CREATE TABLE IF NOT EXISTS ptc_patient (
    pt_no varchar(20) PRIMARY KEY,
    ptc_ptname varchar(100)
);
CREATE TABLE IF NOT EXISTS rcc_roomcategory (
    rcc_code varchar(10) PRIMARY KEY,
    rcc_desc varchar(50)
);
-- An admission is current while discharge_date is null.
CREATE TABLE IF NOT EXISTS ip_admission (
    ip_no varchar(20) PRIMARY KEY,
    pt_no varchar(20) NOT NULL REFERENCES ptc_patient,
    ho_code varchar(10) NOT NULL,
    rcc_code varchar(10) REFERENCES rcc_roomcategory,
    discharge_date date
);
CREATE TABLE IF NOT EXISTS pan_assessment (
    pan_code varchar(20) PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ip_admission,
    pad_asmtdate timestamp NOT NULL,
    pac_assessmentpending char(1),
    pac_paycash char(1),
    pan_estamount numeric(12,2),
    pan_total numeric(12,2),
    pan_pnroomdays integer,
    pan_approvalamt numeric(12,2)
);
-- The charges posted to an admission's bill.
CREATE TABLE IF NOT EXISTS ip_charge (
    ip_no varchar(20) NOT NULL REFERENCES ip_admission,
    charge_date date NOT NULL,
    amount numeric(12,2) NOT NULL
);
