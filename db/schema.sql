-- Schema of the hospital tables this page reads and writes, with the settings rows it needs to open.
-- Loaded into an empty database by the start and test commands.

-- Hospital and its settings
CREATE TABLE mhc_hospital (
    mh_code varchar(10) PRIMARY KEY,
    mhc_name varchar(100) NOT NULL,
    mhn_decimal integer NOT NULL DEFAULT 2,
    mhc_gst char(1),                 -- N: no tax, V: VAT, Y: GST (split in two)
    mhc_taxonnet char(1),            -- Y: tax on net, else on gross
    mhc_webimagepath varchar(200)
);

-- Charge categories
CREATE TABLE pcc_category (
    pc_code varchar(10) PRIMARY KEY,
    pcc_desc varchar(100) NOT NULL
);

-- IP parameters, one row per hospital
CREATE TABLE ipc_param (
    mh_code varchar(10) PRIMARY KEY REFERENCES mhc_hospital,
    ipc_cashtype char(1), ipc_credittype char(1), ipc_complitype char(1),  -- Y: bill type offered
    ipc_alladvance char(1),          -- Y: the all-advance box may be shown
    ipc_taxwithslab char(1),         -- Y: room tax from the slab table
    ipc_bill char(1),                -- Y: procedure bills go on the discharge bill
    ipc_pharmacy char(1),            -- Y: pharmacy bills go on the discharge bill
    ipc_oper varchar(10) REFERENCES pcc_category,
    ipc_ther varchar(10) REFERENCES pcc_category,
    ipc_vscode varchar(10) REFERENCES pcc_category,
    ipc_phcode varchar(10) REFERENCES pcc_category
);

-- OP parameters: the staff-credit customer
CREATE TABLE opc_param (
    mh_code varchar(10) PRIMARY KEY REFERENCES mhc_hospital,
    opc_payroll varchar(10)
);

-- Schemes
CREATE TABLE sc_scheme (
    sc_code varchar(10) PRIMARY KEY,
    scc_desc varchar(100) NOT NULL
);

-- Credit customers
CREATE TABLE cu_customer (
    cu_code varchar(10) PRIMARY KEY,
    cuc_name varchar(100) NOT NULL,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital
);

-- Users, their menu rights and discount authorities
CREATE TABLE us_user (
    us_code varchar(10) PRIMARY KEY,
    usc_name varchar(100) NOT NULL,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital
);

CREATE TABLE cmenu_user_rights (
    us_code varchar(10) NOT NULL REFERENCES us_user,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    cmenu_module varchar(10) NOT NULL,
    cmenu_type char(1) NOT NULL,
    cmenu_uniqueid varchar(50) NOT NULL,
    PRIMARY KEY (us_code, mh_code, cmenu_module, cmenu_type, cmenu_uniqueid)
);

CREATE TABLE da_discount_authority (
    da_code varchar(10) PRIMARY KEY,
    dac_desc varchar(100) NOT NULL
);

CREATE TABLE da_authority_user (
    da_code varchar(10) NOT NULL REFERENCES da_discount_authority,
    us_code varchar(10) NOT NULL REFERENCES us_user,
    PRIMARY KEY (da_code, us_code)
);

-- Settings rows the page needs to open
INSERT INTO mhc_hospital VALUES ('MH1', 'General Hospital', 2, 'Y', 'Y', '../img');
INSERT INTO pcc_category VALUES ('OPR', 'Operation Charges'), ('THR', 'Theatre Charges'), ('VST', 'Doctor Visit'), ('PHY', 'Pharmacy');
INSERT INTO ipc_param VALUES ('MH1', 'Y', 'Y', 'Y', 'Y', 'N', 'Y', 'Y', 'OPR', 'THR', 'VST', 'PHY');
INSERT INTO cu_customer VALUES ('CU1', 'Staff Credit', 'MH1');
INSERT INTO opc_param VALUES ('MH1', 'CU1');
INSERT INTO sc_scheme VALUES ('SC1', 'General Scheme');
INSERT INTO us_user VALUES ('ADMIN', 'Administrator', 'MH1');
INSERT INTO cmenu_user_rights SELECT 'ADMIN', 'MH1', 'IP', 'S', r FROM unnest(ARRAY['ALLOW_DISCHARGEBILL_DELETE', 'ALLOW_CHANGE_INSURANCE',
    'ALLOW_CHANGE_SCHEME', 'ALLOW_CHANGE_ROOMCATEGORY', 'ALLOW_COVERED_ALLPROC', 'ALLOW_SELECT_ALL_ADVANCE']) r;
INSERT INTO da_discount_authority VALUES ('DA1', 'Medical Superintendent');
INSERT INTO da_authority_user VALUES ('DA1', 'ADMIN');
