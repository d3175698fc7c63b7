-- Schema of the opening-stock entry: settings, masters, the outlets' opening documents and batch stock.
DROP TABLE IF EXISTS batchstock, openingdtl, openinghdr, item, medcategory, medgroup, supplier, tax, outlet, hospitalsettings CASCADE;
DROP SEQUENCE IF EXISTS openingdoc_seq;

CREATE TABLE hospitalsettings (
    hsn_invdecimal integer NOT NULL,   -- decimal places of rates and MRPs
    hsn_decimal integer NOT NULL       -- decimal places of quantities
);

CREATE TABLE outlet (
    ou_code varchar(10) PRIMARY KEY,
    ouc_name varchar(100) NOT NULL,
    ho_code varchar(10) NOT NULL,
    oud_monthprocess date              -- the date its monthly stock was processed; NULL while opening stock may be entered
);

CREATE TABLE medcategory (
    mc_code varchar(10) PRIMARY KEY,
    mcc_name varchar(100) NOT NULL,
    mcc_batchrqd varchar(1) NOT NULL   -- Y/N
);

CREATE TABLE medgroup (
    mg_code varchar(10) PRIMARY KEY,
    mgc_name varchar(100) NOT NULL
);

CREATE TABLE item (
    it_code varchar(10) PRIMARY KEY,
    itc_name varchar(100) NOT NULL,
    mc_code varchar(10) NOT NULL REFERENCES medcategory,
    mg_code varchar(10) NOT NULL REFERENCES medgroup,
    itn_strip integer NOT NULL,        -- quantity in a pack
    itn_pack integer NOT NULL,         -- packs in a box
    itc_purtype varchar(1) NOT NULL,   -- B, P or N
    itc_mrptype varchar(1) NOT NULL,   -- B, P or N
    itn_lprate numeric NOT NULL,       -- last purchase rate
    itn_originalmrp numeric NOT NULL,
    itn_mrp numeric NOT NULL,
    itc_breakable varchar(1) NOT NULL, -- Y/N
    itn_breakqty numeric NOT NULL,
    itc_mrpless_stockval varchar(1) NOT NULL
);

CREATE TABLE supplier (
    su_code varchar(10) PRIMARY KEY,
    suc_name varchar(100) NOT NULL
);

CREATE TABLE tax (
    tx_code varchar(10) PRIMARY KEY,
    txc_desc varchar(100) NOT NULL,
    txn_purper numeric NOT NULL,
    txn_salper numeric NOT NULL,
    txn_mrpper numeric NOT NULL,
    txc_alias varchar(20) NOT NULL,
    txc_freeqtytax varchar(1) NOT NULL
);

-- One opening document an item and outlet.
CREATE SEQUENCE openingdoc_seq;
CREATE TABLE openinghdr (
    itc_docno varchar(20) PRIMARY KEY,
    itc_doctype varchar(1) NOT NULL,
    itd_docdt date NOT NULL,
    it_code varchar(10) NOT NULL REFERENCES item,
    ou_code varchar(10) NOT NULL REFERENCES outlet,
    ho_code varchar(10),
    itc_calfrom varchar(50),           -- the screen that opened the entry
    UNIQUE (it_code, ou_code)
);

-- Its rows, in single units.
CREATE TABLE openingdtl (
    itc_docno varchar(20) NOT NULL REFERENCES openinghdr,
    itc_slno integer NOT NULL,
    su_code varchar(10) NOT NULL REFERENCES supplier,
    itc_batchno varchar(15) NOT NULL,
    itd_expdate date NOT NULL,
    tx_code varchar(10) NOT NULL REFERENCES tax,
    itn_qty numeric NOT NULL,
    itc_purtype varchar(1) NOT NULL,
    itn_purrate numeric NOT NULL,
    itc_mrptype varchar(1) NOT NULL,
    itn_orgmrp numeric NOT NULL,
    itn_mrp numeric NOT NULL,
    itn_looseqty numeric NOT NULL DEFAULT 0, -- as entered, beside the quantity
    PRIMARY KEY (itc_docno, itc_slno)
);

-- The outlet's stock of each batch, in single units; an opening row's batch names its row.
CREATE TABLE batchstock (
    ou_code varchar(10) NOT NULL REFERENCES outlet,
    it_code varchar(10) NOT NULL REFERENCES item,
    itc_batchno varchar(15) NOT NULL,
    itd_expdate date NOT NULL,
    su_code varchar(10) NOT NULL,
    itn_purrate numeric NOT NULL,
    itn_mrp numeric NOT NULL,
    itn_stockqty numeric NOT NULL,
    itn_stocklooseqty numeric NOT NULL DEFAULT 0,
    itc_docno varchar(20),
    itc_slno integer
);
