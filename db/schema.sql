-- The tables of the Automatic Payment Allocation page (~/Insurance/AutoAllocation.aspx), for PostgreSQL.
-- Load with: psql -v ON_ERROR_STOP=1 -f db/schema.sql   (it can be loaded again: it creates what is missing)

-- Users, their groups and the rights of a group to a menu item (Module, Nsubmenuid of the page's URL).
CREATE TABLE IF NOT EXISTS users (
    username    varchar(30) PRIMARY KEY,
    grp_id      varchar(20) NOT NULL,
    ho_code     varchar(10) NOT NULL
);
CREATE TABLE IF NOT EXISTS user_rights (
    grp_id      varchar(20) NOT NULL,
    module      varchar(20) NOT NULL,
    submenu_id  varchar(20) NOT NULL,
    PRIMARY KEY (grp_id, module, submenu_id)
);

-- The hospitals (the decimals of their amounts) and the hospital-wide settings.
CREATE TABLE IF NOT EXISTS hospital (
    ho_code     varchar(10) PRIMARY KEY,
    ho_name     varchar(100) NOT NULL,
    ho_decimal  integer NOT NULL DEFAULT 2,
    ho_licence  varchar(50)
);
CREATE TABLE IF NOT EXISTS hospital_settings (
    multi_hosp  char(1) NOT NULL DEFAULT 'N'    -- 'Y': each hospital sees only its own receipts, remittances and write-offs
);

-- Insurers (customers).
CREATE TABLE IF NOT EXISTS customermast (
    cu_code     varchar(20) PRIMARY KEY,
    cu_name     varchar(100) NOT NULL
);

-- Receipts from insurers; rcn_allocated is the part allocated to remittances so far.
CREATE TABLE IF NOT EXISTS recpcollectionmast (
    rcc_slno      serial PRIMARY KEY,
    rc_no         varchar(20) NOT NULL,
    rcd_date      date NOT NULL,
    cu_code       varchar(20) NOT NULL REFERENCES customermast,
    mh_code       varchar(10) NOT NULL,
    rcc_chqddno   varchar(30),
    rcn_chk       numeric(14,2) NOT NULL DEFAULT 0,
    rcn_cash      numeric(14,2) NOT NULL DEFAULT 0,
    rcn_dd        numeric(14,2) NOT NULL DEFAULT 0,
    rcn_neft      numeric(14,2) NOT NULL DEFAULT 0,
    rcn_extra     numeric(14,2) NOT NULL DEFAULT 0,
    rcn_allocated numeric(14,2) NOT NULL DEFAULT 0
);

-- Settled e-claim remittances (one per remittance advice). module: IPC, OPC, OPR, PBL or BIL.
-- actualamt 0 is a fully rejected settlement; settledamt is what receipts allocated to it;
-- allocated is 'Y' once nothing is left to allocate; copay 1 shows the amounts in brackets.
CREATE TABLE IF NOT EXISTS remittance (
    rem_no      varchar(30) PRIMARY KEY,
    referenceno varchar(50) NOT NULL,
    paydate     timestamp(0) NOT NULL,
    module      varchar(3) NOT NULL,
    cu_code     varchar(20) NOT NULL REFERENCES customermast,
    mh_code     varchar(10) NOT NULL,
    filename    varchar(100),
    transdate   timestamp(0),
    actualamt   numeric(14,2) NOT NULL DEFAULT 0,
    extraamt    numeric(14,2) NOT NULL DEFAULT 0,
    settledamt  numeric(14,2) NOT NULL DEFAULT 0,
    copay       integer NOT NULL DEFAULT 0,
    allocated   char(1) NOT NULL DEFAULT 'N'
);
-- The bills a remittance settled, and their activities.
CREATE TABLE IF NOT EXISTS remittance_claim (
    rem_no      varchar(30) NOT NULL REFERENCES remittance,
    bmcslno     integer NOT NULL,
    billno      varchar(30) NOT NULL,
    billdate    timestamp(0),
    pt_no       varchar(20),
    sac_alias   varchar(10),
    ptc_ptname  varchar(100),
    netamt      numeric(14,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (rem_no, billno)
);
CREATE TABLE IF NOT EXISTS remittance_activity (
    rem_no      varchar(30) NOT NULL,
    billno      varchar(30) NOT NULL,
    activityid  varchar(30) NOT NULL,
    cpt_code    varchar(20),
    denialcode  varchar(20),
    netamount   numeric(14,2) NOT NULL DEFAULT 0,
    paidamt     numeric(14,2) NOT NULL DEFAULT 0,
    rejamt      numeric(14,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (rem_no, billno, activityid),
    FOREIGN KEY (rem_no, billno) REFERENCES remittance_claim
);
-- The hospital's own invoice lines: the description of each activity of a bill.
-- module_type: IP, OP, OPR, PBL or BIL; bill_slno: the bill's serial number (remittance_claim.bmcslno).
CREATE TABLE IF NOT EXISTS invoice_activity (
    module_type varchar(3) NOT NULL,
    bill_slno   integer NOT NULL,
    activityid  varchar(30) NOT NULL,
    servdesc    varchar(200),
    PRIMARY KEY (module_type, bill_slno, activityid)
);
-- What a receipt allocated to each remittance.
CREATE TABLE IF NOT EXISTS receipt_allocation (
    alloc_slno  serial PRIMARY KEY,
    rcc_slno    integer NOT NULL REFERENCES recpcollectionmast,
    rc_no       varchar(20) NOT NULL,
    rem_no      varchar(30) NOT NULL REFERENCES remittance,
    referenceno varchar(50) NOT NULL,
    module      varchar(3),
    cu_code     varchar(20) NOT NULL,
    paydate     timestamp(0),
    alloc_amt   numeric(14,2) NOT NULL,
    mh_code     varchar(10),
    alloc_date  timestamp(0) NOT NULL DEFAULT now()
);

-- Insurer write-offs, one row per bill; posted is 'Y' once saved to collection.
CREATE TABLE IF NOT EXISTS writeoff (
    wo_slno     serial PRIMARY KEY,
    cu_code     varchar(20) NOT NULL REFERENCES customermast,
    module      varchar(3) NOT NULL,
    paydate     timestamp(0) NOT NULL,
    rem_no      varchar(30),
    referenceno varchar(50),
    billno      varchar(30),
    pt_no       varchar(20),
    sac_alias   varchar(10),
    ptc_name    varchar(100),
    billdate    timestamp(0),
    writeoffamt numeric(14,2) NOT NULL,
    mh_code     varchar(10) NOT NULL,
    posted      char(1) NOT NULL DEFAULT 'N',
    posted_date timestamp(0)
);

-- The rows a new installation starts with: one hospital, its settings, the super user, and the
-- accounts group with the right to this page (Module=INS, Nsubmenuid=1201).
INSERT INTO hospital (ho_code, ho_name, ho_decimal) VALUES ('H01', 'Main Hospital', 2) ON CONFLICT DO NOTHING;
INSERT INTO hospital_settings (multi_hosp) SELECT 'N' WHERE NOT EXISTS (SELECT 1 FROM hospital_settings);
INSERT INTO users (username, grp_id, ho_code) VALUES ('SUPERUSER', 'ADMIN', 'H01'), ('ACCOUNTS', 'ACC', 'H01') ON CONFLICT DO NOTHING;
INSERT INTO user_rights (grp_id, module, submenu_id) VALUES ('ACC', 'INS', '1201') ON CONFLICT DO NOTHING;
