-- The database of the Patient Credit Limit Setting page. Applying it again changes nothing.
CREATE TABLE IF NOT EXISTS hospital (
    hsp_name text NOT NULL,
    hsp_decimal integer NOT NULL
);
INSERT INTO hospital (hsp_name, hsp_decimal)
SELECT 'Hospital', 2 WHERE NOT EXISTS (SELECT 1 FROM hospital);

CREATE TABLE IF NOT EXISTS customer (
    cuc_code varchar(20) PRIMARY KEY,
    cuc_name text NOT NULL
);

CREATE TABLE IF NOT EXISTS patient (
    ptc_ptno varchar(20) PRIMARY KEY,
    ptc_ptname text NOT NULL,
    ptc_sex varchar(10) NOT NULL,
    ptd_dob date NOT NULL,
    ptc_loadd1 text,
    ptc_loadd2 text,
    ptc_loadd3 text,
    ptc_loadd4 text,
    ptc_lopin varchar(10)
);

-- A patient's credit limit with one customer; cuc_code is '' where the page sent no customer.
CREATE TABLE IF NOT EXISTS op_credit (
    pt_no varchar(20) NOT NULL REFERENCES patient,
    cuc_code varchar(20) NOT NULL,
    from_date date NOT NULL,
    to_date date NOT NULL,
    credit_limit numeric NOT NULL,
    credit_given numeric NOT NULL DEFAULT 0,
    before_credit_limit numeric,
    opc_remarks text,
    usc_name text NOT NULL,
    eddate timestamp NOT NULL,
    PRIMARY KEY (pt_no, cuc_code)
);
