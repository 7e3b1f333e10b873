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
    ipc_phcode varchar(10) REFERENCES pcc_category,
    ipc_nextdayrent_inapprox char(1), ipc_halfdayroomrent char(1),    -- Y: a stay of no full day bills half a day
    ipn_minhrforhalfdayrent numeric(5,2), ipn_minhrforfulldayrent numeric(5,2),
    ipn_gracehour numeric(5,2),      -- hours added to the occupy time before the release hour is compared
    ipn_roomrentbasehr numeric(5,2), -- hour of the day the room rent is cut off
    ipc_creditposting char(1)        -- Y: check the accounts posting dates
);

-- OP parameters: the staff-credit customer
CREATE TABLE opc_param (
    mh_code varchar(10) PRIMARY KEY REFERENCES mhc_hospital,
    opc_payroll varchar(10)
);

-- Schemes
CREATE TABLE sc_scheme (
    sc_code varchar(10) PRIMARY KEY,
    scc_desc varchar(100) NOT NULL,
    scn_copayper numeric(5,2) NOT NULL DEFAULT 0   -- share of a covered charge the patient pays, %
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

-- Patients; pt_no is the canonical number PatientNumberConvert returns
CREATE TABLE ptc_patient (
    pt_no varchar(20) PRIMARY KEY,
    salutn varchar(10),
    ptc_ptname varchar(100) NOT NULL,
    ptc_dob date,
    ptc_loadd1 varchar(100), ptc_loadd2 varchar(100), ptc_loadd3 varchar(100), ptc_loadd4 varchar(100),
    ptc_patient varchar(10),         -- patient category; blank reads as M
    ptc_pttype char(2),              -- VI: VIP, VV: VVIP
    mlc char(1),                     -- Y: medico-legal case
    ptc_type char(1),                -- default bill type: C cash, R credit, M complimentary
    ptphoto varchar(100),
    ptc_iprecalcrequired char(1)     -- Y: prompt recalculation
);

-- Doctors
CREATE TABLE do_doctor (
    do_code varchar(10) PRIMARY KEY,
    doc_name varchar(100) NOT NULL
);

-- Outlets
CREATE TABLE ou_outlet (
    ou_code varchar(10) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital
);

-- Room types, categories and beds
CREATE TABLE rt_room_type (
    rt_code varchar(10) PRIMARY KEY,
    rtc_desc varchar(100) NOT NULL,
    rtc_ratecalc char(1)             -- Y: half-day (0.5) calculation room
);

CREATE TABLE rc_room_category (
    rc_code varchar(10) PRIMARY KEY,
    rcc_desc varchar(100) NOT NULL
);

CREATE TABLE bd_bed (
    bd_code varchar(10) PRIMARY KEY,
    bdc_no varchar(20) NOT NULL,
    rt_code varchar(10) REFERENCES rt_room_type,
    rc_code varchar(10) REFERENCES rc_room_category,
    bdc_halfday char(1)              -- N: no half-day billing on this bed
);

-- Insurance companies and policies
CREATE TABLE inc_insurance_company (
    inc_code varchar(10) PRIMARY KEY,
    inc_desc varchar(100) NOT NULL
);

CREATE TABLE poc_policy (
    poc_code varchar(10) PRIMARY KEY,
    poc_name varchar(100) NOT NULL
);

-- Admissions; dmc_slno is the discharge bill, NULL until billed
CREATE TABLE ipc_admission (
    ip_no varchar(20) PRIMARY KEY,
    pt_no varchar(20) NOT NULL REFERENCES ptc_patient,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    ipd_date timestamp NOT NULL,
    ipd_disc timestamp,
    ipc_staus char(1) NOT NULL DEFAULT 'N',   -- N: open, may be billed; D: discharged
    ipc_taxreq char(1),
    ipc_admittypcode varchar(10), admittype varchar(50), admittypecode varchar(10),
    bd_code varchar(10) REFERENCES bd_bed,
    rc_code varchar(10) REFERENCES rc_room_category,
    rs_code varchar(10), sa_code varchar(10), pk_code varchar(10), pt_code varchar(10),
    cu_code varchar(10) REFERENCES cu_customer,
    do_code varchar(10) REFERENCES do_doctor,
    ipc_inspprovalcode varchar(30), ipc_insclaim varchar(30),
    ipc_disbillprocess_uscode varchar(10), ipc_empcode varchar(10),
    ip_cardno varchar(30), ip_refdate timestamp,
    ipcinhouse char(1),
    ins_slno varchar(20),
    patype varchar(50),
    dmc_slno varchar(20)
);

-- Insurance of an admission
CREATE TABLE ins_insurance (
    ins_slno varchar(20) PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    inc_code varchar(10) REFERENCES inc_insurance_company,
    poc_code varchar(10) REFERENCES poc_policy,
    ins_policyno varchar(30),
    ip_coperbasedon char(1),         -- G: copay on gross, N: on net, D: on gross then discount
    sc_code varchar(10) REFERENCES sc_scheme,
    cu_code varchar(10) REFERENCES cu_customer
);

-- Scheme of an admission
CREATE TABLE sc_ip_scheme (
    ip_no varchar(20) PRIMARY KEY REFERENCES ipc_admission,
    sc_code varchar(10) NOT NULL REFERENCES sc_scheme,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital
);

-- Service and visit charges; dmc_slno is the discharge bill they are on, NULL until billed
CREATE TABLE svc_ip_service (
    svc_slno serial PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    gross numeric(12,2) NOT NULL DEFAULT 0, discount numeric(12,2) NOT NULL DEFAULT 0,
    netamount numeric(12,2) NOT NULL DEFAULT 0,
    taxch numeric(12,2) NOT NULL DEFAULT 0, taxcr numeric(12,2) NOT NULL DEFAULT 0,
    ptpay numeric(12,2) NOT NULL DEFAULT 0, copay numeric(12,2) NOT NULL DEFAULT 0,
    noninsurd numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme char(1) NOT NULL DEFAULT 'N',  -- Y: covered by insurance or scheme
    dmc_slno varchar(20)
);

CREATE TABLE vst_ip_visit (
    vst_slno serial PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    do_code varchar(10) REFERENCES do_doctor,
    gross numeric(12,2) NOT NULL DEFAULT 0, discount numeric(12,2) NOT NULL DEFAULT 0,
    netamount numeric(12,2) NOT NULL DEFAULT 0,
    taxch numeric(12,2) NOT NULL DEFAULT 0, taxcr numeric(12,2) NOT NULL DEFAULT 0,
    ptpay numeric(12,2) NOT NULL DEFAULT 0, copay numeric(12,2) NOT NULL DEFAULT 0,
    noninsurd numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme char(1) NOT NULL DEFAULT 'N',
    dmc_slno varchar(20)
);

-- Procedure masters
CREATE TABLE pdc_procedure (
    pd_code varchar(10) PRIMARY KEY,
    pdc_desc varchar(100) NOT NULL,
    pc_code varchar(10) REFERENCES pcc_category
);

-- Ancillary bills: procedure (lab) bills, bmc_module LAB, and pharmacy bills, PHY
CREATE TABLE bm_bill (
    bmc_slno varchar(20) PRIMARY KEY,
    bm_no varchar(20) NOT NULL,
    bmd_date timestamp NOT NULL,
    bmc_module char(3) NOT NULL,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    pt_no varchar(20) NOT NULL REFERENCES ptc_patient,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    pc_code varchar(10) REFERENCES pcc_category,
    ou_code varchar(10) REFERENCES ou_outlet,
    cn_code varchar(10),
    do_code varchar(10) REFERENCES do_doctor,
    bmn_groamt numeric(12,2) NOT NULL DEFAULT 0, bmn_disamt numeric(12,2) NOT NULL DEFAULT 0,
    bmn_netamt numeric(12,2) NOT NULL DEFAULT 0,
    bmn_credit numeric(12,2) NOT NULL DEFAULT 0, bmn_collected numeric(12,2) NOT NULL DEFAULT 0,
    bmn_taxch numeric(12,2) NOT NULL DEFAULT 0, bmn_taxcr numeric(12,2) NOT NULL DEFAULT 0,
    rpn_totcopayment numeric(12,2) NOT NULL DEFAULT 0, rpn_ptpayable numeric(12,2) NOT NULL DEFAULT 0,
    noninstax numeric(12,2) NOT NULL DEFAULT 0, noninscess numeric(12,2) NOT NULL DEFAULT 0,
    instax numeric(12,2) NOT NULL DEFAULT 0, inscess numeric(12,2) NOT NULL DEFAULT 0,
    bmc_recedited varchar(100),
    dmc_slno varchar(20)
);

CREATE TABLE bmn_bill_detail (
    bmc_slno varchar(20) NOT NULL REFERENCES bm_bill,
    slno integer NOT NULL,
    pd_code varchar(10) REFERENCES pdc_procedure,
    pdn_qty numeric(12,2) NOT NULL DEFAULT 1, pdn_rate numeric(12,2) NOT NULL DEFAULT 0,
    bmn_disper numeric(7,2) NOT NULL DEFAULT 0, bmn_disamt numeric(12,2) NOT NULL DEFAULT 0,
    bmn_netamt numeric(12,2) NOT NULL DEFAULT 0,
    rpn_copaymentper numeric(7,2) NOT NULL DEFAULT 0, rpn_copayment numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme char(1) NOT NULL DEFAULT 'N',
    ou_code varchar(10), cn_code varchar(10),
    PRIMARY KEY (bmc_slno, slno)
);

-- Refunds of ancillary bills
CREATE TABLE rf_refund (
    rfc_slno varchar(20) PRIMARY KEY,
    rf_no varchar(20) NOT NULL,
    rfd_date timestamp NOT NULL,
    bmc_slno varchar(20) NOT NULL REFERENCES bm_bill,
    rfn_groamt numeric(12,2) NOT NULL DEFAULT 0, rfn_disamt numeric(12,2) NOT NULL DEFAULT 0,
    rfn_netamt numeric(12,2) NOT NULL DEFAULT 0,
    rfn_tottaxch numeric(12,2) NOT NULL DEFAULT 0, rfn_tottaxcr numeric(12,2) NOT NULL DEFAULT 0,
    rpn_rttotcopayment numeric(12,2) NOT NULL DEFAULT 0, rpn_rtptpayable numeric(12,2) NOT NULL DEFAULT 0,
    bmn_rtcredit numeric(12,2) NOT NULL DEFAULT 0,
    cn_code varchar(10), ou_code varchar(10)
);

-- Surgeries: operation and theatre charges, other charges and procedures
CREATE TABLE sr_surgery (
    sr_slno varchar(20) PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    src_desc varchar(100) NOT NULL,
    srd_date timestamp,
    srn_operation numeric(12,2) NOT NULL DEFAULT 0, srn_operdis numeric(12,2) NOT NULL DEFAULT 0,
    srn_operdisper numeric(7,2) NOT NULL DEFAULT 0, srn_opercopayamt numeric(12,2) NOT NULL DEFAULT 0,
    srn_operscheme char(1) NOT NULL DEFAULT 'N',
    opertaxch numeric(12,2) NOT NULL DEFAULT 0, opertaxcr numeric(12,2) NOT NULL DEFAULT 0,
    srn_theater numeric(12,2) NOT NULL DEFAULT 0, srn_theardis numeric(12,2) NOT NULL DEFAULT 0,
    srn_theardisper numeric(7,2) NOT NULL DEFAULT 0, srn_thercopayamt numeric(12,2) NOT NULL DEFAULT 0,
    srn_therscheme char(1) NOT NULL DEFAULT 'N',
    theattaxch numeric(12,2) NOT NULL DEFAULT 0, theattaxcr numeric(12,2) NOT NULL DEFAULT 0,
    dmc_slno varchar(20)
);

CREATE TABLE srn_surgery_other (
    sr_slno varchar(20) NOT NULL REFERENCES sr_surgery,
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    srn_rate numeric(12,2) NOT NULL DEFAULT 0,
    pdn_amount numeric(12,2) NOT NULL DEFAULT 0, srn_discount numeric(12,2) NOT NULL DEFAULT 0,
    rpn_copayment numeric(12,2) NOT NULL DEFAULT 0, rpc_scheme char(1) NOT NULL DEFAULT 'N',
    taxch numeric(12,2) NOT NULL DEFAULT 0, taxcr numeric(12,2) NOT NULL DEFAULT 0,
    dmc_slno varchar(20)
);

CREATE TABLE srn_surgery_procedure (
    sr_slno varchar(20) NOT NULL REFERENCES sr_surgery,
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    srn_amount numeric(12,2) NOT NULL DEFAULT 0, srn_discount numeric(12,2) NOT NULL DEFAULT 0,
    rpn_copayment numeric(12,2) NOT NULL DEFAULT 0, rpc_scheme char(1) NOT NULL DEFAULT 'N',
    taxch numeric(12,2) NOT NULL DEFAULT 0, taxcr numeric(12,2) NOT NULL DEFAULT 0,
    dmc_slno varchar(20)
);

-- Room occupancy of an admission and its rent per charge category
CREATE TABLE rm_room_occupancy (
    rm_slno varchar(20) PRIMARY KEY,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    rmc_mhcode varchar(10) NOT NULL REFERENCES mhc_hospital,
    bd_code varchar(10) NOT NULL REFERENCES bd_bed,
    rmc_rtcode varchar(10) NOT NULL REFERENCES rt_room_type,
    rc_code varchar(10) REFERENCES rc_room_category,
    rmd_occupdate timestamp NOT NULL,
    rmd_relesedate timestamp,        -- NULL: still occupied
    rmc_relesetype char(1),          -- D: released at discharge
    rmc_occupby char(1) NOT NULL DEFAULT 'P',  -- P: occupied by the patient
    patienttype varchar(50)
);

CREATE TABLE rdn_room_rent_detail (
    rm_slno varchar(20) NOT NULL REFERENCES rm_room_occupancy,
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    rmc_mhcode varchar(10) NOT NULL,
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    rmc_occupby char(1) NOT NULL DEFAULT 'P',
    rt_code varchar(10) NOT NULL REFERENCES rt_room_type,
    rc_code varchar(10) REFERENCES rc_room_category,
    rdn_amount numeric(12,2) NOT NULL DEFAULT 0,      -- daily rate
    rdn_discountper numeric(7,2) NOT NULL DEFAULT 0,
    ip_copaymentoer numeric(7,2),                     -- copay %
    rpc_scheme char(1) NOT NULL DEFAULT 'Y',          -- N: not covered
    rmc_taxneeded char(1), rmc_taxcode varchar(10), rmn_taxper numeric(7,2), rmn_taxsplitper numeric(7,2),
    rmc_taxonnet char(1),
    tottax numeric(12,2) NOT NULL DEFAULT 0, tottaxch numeric(12,2) NOT NULL DEFAULT 0, tottaxcr numeric(12,2) NOT NULL DEFAULT 0,
    taxsplit1 numeric(12,2) NOT NULL DEFAULT 0, taxsplit2 numeric(12,2) NOT NULL DEFAULT 0, taxsplit1ch numeric(12,2) NOT NULL DEFAULT 0, taxsplit2ch numeric(12,2) NOT NULL DEFAULT 0,
    taxsplit1cr numeric(12,2) NOT NULL DEFAULT 0, taxsplit2cr numeric(12,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (rm_slno, pc_code, rmc_occupby)
);

-- Room tariff per room type, category, scheme and charge category
CREATE TABLE rdn_room_tariff (
    rt_code varchar(10) NOT NULL REFERENCES rt_room_type,
    rc_code varchar(10) NOT NULL REFERENCES rc_room_category,
    sc_code varchar(10) NOT NULL DEFAULT '',
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    rdn_amount numeric(12,2) NOT NULL DEFAULT 0,
    discountper numeric(7,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (rt_code, rc_code, sc_code, pc_code)
);

-- Taxes and the room tax slabs on the daily rate
CREATE TABLE txn_tax (
    tx_code varchar(10) PRIMARY KEY,
    txn_salper numeric(7,2) NOT NULL
);

CREATE TABLE rsc_room_tax_slab (
    rsn_fromamt numeric(12,2) NOT NULL,
    rsn_toamt numeric(12,2) NOT NULL,
    rsc_txcode varchar(10) NOT NULL REFERENCES txn_tax,
    rsn_taxsplitper numeric(7,2)
);

-- Discharge bills, their totals per charge category and the room rent frozen on them
CREATE TABLE dmc_discharge_bill (
    dmc_slno varchar(20) PRIMARY KEY,
    dm_no varchar(20) NOT NULL,
    dmd_date timestamp NOT NULL DEFAULT now(),
    ip_no varchar(20) NOT NULL REFERENCES ipc_admission,
    pt_no varchar(20) NOT NULL REFERENCES ptc_patient,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    dmc_cacr char(1) NOT NULL,       -- C cash, R credit, M complimentary
    dmc_cancel char(1),              -- C: cancelled
    dmc_desc varchar(200),
    cu_code varchar(10) REFERENCES cu_customer,
    do_code varchar(10) REFERENCES do_doctor,
    dmn_netamount numeric(12,2) NOT NULL DEFAULT 0,
    dmn_credit numeric(12,2) NOT NULL DEFAULT 0,
    dmn_advancech numeric(12,2) NOT NULL DEFAULT 0, dmn_advancecr numeric(12,2) NOT NULL DEFAULT 0,
    dmn_cessch numeric(12,2) NOT NULL DEFAULT 0, dmn_cesscr numeric(12,2) NOT NULL DEFAULT 0,
    dmn_salestaxch numeric(12,2) NOT NULL DEFAULT 0, dmn_salestaxcr numeric(12,2) NOT NULL DEFAULT 0,
    rpn_totcopayment numeric(12,2) NOT NULL DEFAULT 0,
    dmc_faposted char(1),            -- 1: posted to the accounts
    dmc_cancel_uscode varchar(10), dmc_cancel_reason varchar(200), dmc_cancel_date timestamp
);

CREATE TABLE dsn_discharge_bill_category (
    dmc_slno varchar(20) NOT NULL REFERENCES dmc_discharge_bill,
    pc_code varchar(10) NOT NULL REFERENCES pcc_category,
    gross numeric(12,2) NOT NULL DEFAULT 0, dsn_discount numeric(12,2) NOT NULL DEFAULT 0,
    dsn_retgross numeric(12,2) NOT NULL DEFAULT 0, dsn_retdis numeric(12,2) NOT NULL DEFAULT 0,
    dsn_ptpayable numeric(12,2) NOT NULL DEFAULT 0, dsn_notinsured numeric(12,2) NOT NULL DEFAULT 0,
    rpn_copayment numeric(12,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (dmc_slno, pc_code)
);

CREATE TABLE drn_discharge_room_rent (
    drn_slno serial PRIMARY KEY,
    dmc_slno varchar(20) NOT NULL REFERENCES dmc_discharge_bill,
    rm_slno varchar(20) NOT NULL REFERENCES rm_room_occupancy,
    rt_code varchar(10) REFERENCES rt_room_type,
    occupby char(1) NOT NULL DEFAULT 'P',
    rent numeric(12,2) NOT NULL DEFAULT 0, days numeric(7,2) NOT NULL DEFAULT 0,
    discount numeric(12,2) NOT NULL DEFAULT 0, totaltax numeric(12,2) NOT NULL DEFAULT 0,
    totalnet numeric(12,2) NOT NULL DEFAULT 0
);

-- Advances, receipts against discharge bills, credit notes
CREATE TABLE ar_advance (
    ar_slno varchar(20) PRIMARY KEY,
    ar_no varchar(20) NOT NULL,
    ard_date timestamp NOT NULL,
    pt_no varchar(20) NOT NULL REFERENCES ptc_patient,
    ip_no varchar(20) REFERENCES ipc_admission,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    ar_module varchar(5) NOT NULL DEFAULT 'IP',
    arc_description varchar(200),
    arn_amount numeric(12,2) NOT NULL,
    arn_adjusted numeric(12,2) NOT NULL DEFAULT 0,
    dmc_slno varchar(20)
);

CREATE TABLE rcp_receipt (
    rcp_slno serial PRIMARY KEY,
    dmc_slno varchar(20) NOT NULL REFERENCES dmc_discharge_bill,
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    rcn_amount numeric(12,2) NOT NULL
);

CREATE TABLE crn_credit_note (
    crn_slno serial PRIMARY KEY,
    dmc_slno varchar(20) NOT NULL REFERENCES dmc_discharge_bill,
    crn_amount numeric(12,2) NOT NULL DEFAULT 0
);

-- Locks other screens hold on a discharge bill
CREATE TABLE trc_trans_lock (
    trc_moduleslno varchar(20) NOT NULL,
    trc_machine varchar(50), trc_osuser varchar(50),
    trc_eduscode varchar(10) REFERENCES us_user,
    trc_pending char(1)              -- Y: a transaction of another screen still pending on it
);

-- Accounts (FA) posting dates per posting kind: LBP lab bills, PBP pharmacy, IPP IP, OPP OP
CREATE TABLE poc_fa_posting (
    mh_code varchar(10) NOT NULL REFERENCES mhc_hospital,
    poc_flag char(3) NOT NULL,
    pod_date date NOT NULL,
    PRIMARY KEY (mh_code, poc_flag)
);

-- Audit of edits
CREATE TABLE apc_app_log (
    apc_slno serial PRIMARY KEY,
    bmc_slno varchar(20),
    us_code varchar(10),
    mh_code varchar(10),
    apc_before varchar(200), apc_after varchar(200), apc_remark varchar(200),
    apc_date timestamp NOT NULL DEFAULT now()
);

-- Settings rows the page needs to open
INSERT INTO mhc_hospital VALUES ('MH1', 'General Hospital', 2, 'Y', 'Y', '../img');
INSERT INTO pcc_category VALUES ('OPR', 'Operation Charges'), ('THR', 'Theatre Charges'), ('VST', 'Doctor Visit'), ('PHY', 'Pharmacy');
INSERT INTO ipc_param VALUES ('MH1', 'Y', 'Y', 'Y', 'Y', 'N', 'Y', 'Y', 'OPR', 'THR', 'VST', 'PHY');
INSERT INTO cu_customer VALUES ('CU1', 'Staff Credit', 'MH1');
INSERT INTO opc_param VALUES ('MH1', 'CU1');
INSERT INTO sc_scheme VALUES ('SC1', 'General Scheme', 0);
INSERT INTO us_user VALUES ('ADMIN', 'Administrator', 'MH1');
INSERT INTO cmenu_user_rights SELECT 'ADMIN', 'MH1', 'IP', 'S', r FROM unnest(ARRAY['ALLOW_DISCHARGEBILL_DELETE', 'ALLOW_CHANGE_INSURANCE',
    'ALLOW_CHANGE_SCHEME', 'ALLOW_CHANGE_ROOMCATEGORY', 'ALLOW_COVERED_ALLPROC', 'ALLOW_SELECT_ALL_ADVANCE']) r;
INSERT INTO da_discount_authority VALUES ('DA1', 'Medical Superintendent');
INSERT INTO da_authority_user VALUES ('DA1', 'ADMIN');
