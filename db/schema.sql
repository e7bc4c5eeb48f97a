-- Casualty procedure billing: the tables the billing page reads and writes.
-- Master tables are filled by the other hospital modules (here: stubs/masterdata.sql).

CREATE TABLE hospital_settings (
    mh_code            varchar(10) PRIMARY KEY,
    hsc_central        boolean NOT NULL DEFAULT false,
    hsn_decimal        integer NOT NULL DEFAULT 2,
    hsc_faposting      char(1) NOT NULL DEFAULT 'N',   -- bills are posted to accounts
    hsd_fapostdate     date                            -- last day posted to accounts
);

CREATE TABLE users (
    us_code            varchar(10) PRIMARY KEY,
    usc_name           varchar(60) NOT NULL
);

CREATE TABLE billing_code (
    bl_code            varchar(10) PRIMARY KEY,
    blc_desc           varchar(60) NOT NULL,
    blc_alias          varchar(10) NOT NULL,
    blc_collbill       char(1) NOT NULL DEFAULT 'N',
    bln_lastno         integer NOT NULL DEFAULT 0     -- last bill number taken in this series
);

CREATE TABLE counter (
    cn_code            varchar(10) PRIMARY KEY,
    cnc_desc           varchar(60) NOT NULL,
    bl_code            varchar(10) NOT NULL REFERENCES billing_code
);

CREATE TABLE day_close (
    cn_code            varchar(10) NOT NULL REFERENCES counter,
    dcd_date           date NOT NULL,
    PRIMARY KEY (cn_code, dcd_date)
);

CREATE TABLE salutation (
    sa_code            varchar(10) PRIMARY KEY,
    sac_alias          varchar(20) NOT NULL
);

CREATE TABLE patient_type (
    pt_code            varchar(10) PRIMARY KEY,
    ptc_desc           varchar(60) NOT NULL
);

CREATE TABLE department (
    dp_code            varchar(10) PRIMARY KEY,
    dpc_desc           varchar(60) NOT NULL
);

CREATE TABLE doctor (
    do_code            varchar(10) PRIMARY KEY,
    doc_name           varchar(60) NOT NULL,           -- kept in capitals: the page searches upper case
    sp_code            varchar(10),
    dp_code            varchar(10) NOT NULL REFERENCES department,
    doc_status         char(1) NOT NULL DEFAULT 'Y'
);

CREATE TABLE patient (
    pt_no              varchar(20) PRIMARY KEY,
    sa_code            varchar(10) NOT NULL REFERENCES salutation,
    ptc_ptname         varchar(100) NOT NULL,
    pt_code            varchar(10) NOT NULL REFERENCES patient_type,
    do_code            varchar(10) REFERENCES doctor,
    ptc_crlimitptno    varchar(20)                     -- holder of the discount limit this patient draws on
);

CREATE TABLE disc_limit (
    pt_no              varchar(20) PRIMARY KEY,
    dln_limit          numeric(12,3) NOT NULL,
    dln_used           numeric(12,3) NOT NULL DEFAULT 0,
    dld_validto        date NOT NULL
);

CREATE TABLE scheme (
    sc_code            varchar(10) PRIMARY KEY,
    scc_desc           varchar(60) NOT NULL
);

CREATE TABLE patient_scheme (
    ins_slno           serial PRIMARY KEY,
    pt_no              varchar(20) NOT NULL REFERENCES patient,
    sc_code            varchar(10) NOT NULL REFERENCES scheme,
    insd_from          date NOT NULL,
    insd_to            date NOT NULL
);

CREATE TABLE procedure (
    pd_code            varchar(10) PRIMARY KEY,
    pdc_desc           varchar(100) NOT NULL,
    mh_code            varchar(10) NOT NULL,
    pdn_rate           numeric(12,3) NOT NULL
);

CREATE TABLE scheme_rate (
    sc_code            varchar(10) NOT NULL REFERENCES scheme,
    pd_code            varchar(10) NOT NULL REFERENCES procedure,
    pdn_rate           numeric(12,3) NOT NULL,
    PRIMARY KEY (sc_code, pd_code)
);

CREATE TABLE disc_authority (
    da_code            varchar(10) PRIMARY KEY,
    dac_desc           varchar(60) NOT NULL
);

CREATE TABLE visit (
    vsc_slno           serial PRIMARY KEY,
    pt_no              varchar(20) NOT NULL REFERENCES patient,
    vsd_date           date NOT NULL,
    vsc_billed         char(1) NOT NULL DEFAULT 'N'    -- the visit is already billed
);

CREATE TABLE bill_master (
    rpc_slno           serial PRIMARY KEY,
    rp_no              varchar(20) NOT NULL,
    bl_code            varchar(10) NOT NULL REFERENCES billing_code,
    rpc_cacr           char(1) NOT NULL,
    rpc_type           char(1),
    rpc_ent            char(1) NOT NULL,
    pt_no              varchar(20) NOT NULL REFERENCES patient,
    sa_code            varchar(10),
    ptc_ptname         varchar(100),
    do_code            varchar(10) REFERENCES doctor,
    rpd_date           timestamp NOT NULL,
    cn_code            varchar(10) NOT NULL REFERENCES counter,
    mh_code            varchar(10) NOT NULL,
    us_code            varchar(10) REFERENCES users,
    rpc_finyear        varchar(10),
    rpc_patient        varchar(10),
    rpc_collprint      char(1),
    vsc_slno           varchar(20),
    ins_slno           varchar(20),
    sc_code            varchar(10),
    rpn_groamt         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_disamt         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_netamt         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_totdeduct      numeric(12,3) NOT NULL DEFAULT 0,
    rpn_totcopayment   numeric(12,3) NOT NULL DEFAULT 0,
    rpn_ptpayable      numeric(12,3) NOT NULL DEFAULT 0,
    rpn_credit         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_refund         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_collected      numeric(12,3) NOT NULL DEFAULT 0,
    rpn_adjpaid        numeric(12,3) NOT NULL DEFAULT 0,
    rpn_adjrecv        numeric(12,3) NOT NULL DEFAULT 0,
    rpn_balance        numeric(12,3) NOT NULL DEFAULT 0,
    rpn_outstand       numeric(12,3) NOT NULL DEFAULT 0,
    rpn_cash           numeric(12,3) NOT NULL DEFAULT 0,
    rpn_card           numeric(12,3) NOT NULL DEFAULT 0,
    rpn_cheque         numeric(12,3) NOT NULL DEFAULT 0,
    rpc_cancel         varchar(1) NOT NULL DEFAULT '',   -- C: cancelled
    rpc_osuser         varchar(10),
    UNIQUE (bl_code, rp_no)
);

CREATE TABLE bill_detail (
    rpc_slno           integer NOT NULL REFERENCES bill_master,
    rpc_cnt            varchar(3) NOT NULL,
    pd_code            varchar(10) NOT NULL REFERENCES procedure,
    do_code            varchar(10) REFERENCES doctor,
    da_code            varchar(10) REFERENCES disc_authority,
    rpd_date           timestamp NOT NULL,
    rpc_cacr           char(1) NOT NULL,
    rpc_code           varchar(10),
    bl_code            varchar(10),
    rpc_patient        varchar(10),
    rpc_scheme         char(1) NOT NULL,               -- Y: insured row
    mh_code            varchar(10),
    rpn_qty            numeric(12,3) NOT NULL,
    rpn_rate           numeric(12,3) NOT NULL,
    rpn_groamt         numeric(12,3) NOT NULL,
    rpn_actual         numeric(12,3) NOT NULL,
    rpn_disper         numeric(6,2) NOT NULL DEFAULT 0,
    rpn_disamt         numeric(12,3) NOT NULL DEFAULT 0,
    rpn_netamt         numeric(12,3) NOT NULL,
    rpn_copaymentper   numeric(6,2) NOT NULL DEFAULT 0,
    rpn_copayment      numeric(12,3) NOT NULL DEFAULT 0,
    rpn_refund         numeric(12,3) NOT NULL DEFAULT 0,
    rpc_cancel         varchar(1) NOT NULL DEFAULT '',
    billed             char(1) NOT NULL DEFAULT 'N',   -- taken into a consolidated bill
    PRIMARY KEY (rpc_slno, rpc_cnt)
);
