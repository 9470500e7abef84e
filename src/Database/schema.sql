-- The pharmacy store's tables that the Pending Requests page reads and writes.
CREATE TABLE hospital (
    mhc_code varchar(10) PRIMARY KEY,
    mhc_desc varchar(100) NOT NULL
);

CREATE TABLE hospital_settings (
    mhc_code varchar(10) PRIMARY KEY REFERENCES hospital,
    hst_centralstore boolean NOT NULL DEFAULT false
);

-- Outlets ('O') and stores ('S'); a store counter is a store.
CREATE TABLE outlet (
    ouc_code varchar(10) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL,
    ouc_type char(1) NOT NULL DEFAULT 'O' CHECK (ouc_type IN ('O', 'S')),
    mhc_code varchar(10) NOT NULL REFERENCES hospital
);

CREATE TABLE item (
    itc_code varchar(20) PRIMARY KEY,
    itc_desc varchar(200) NOT NULL
);

CREATE TABLE store_param (
    psn_counter varchar(10) NOT NULL REFERENCES outlet,
    mhc_code varchar(10) NOT NULL REFERENCES hospital,
    psn_pendreqbackdays integer NOT NULL DEFAULT 0,
    PRIMARY KEY (psn_counter, mhc_code)
);

CREATE TABLE store_request (
    src_slno serial PRIMARY KEY,
    sr_no varchar(20) NOT NULL,
    srd_date timestamp NOT NULL DEFAULT now(),
    mhc_code varchar(10) NOT NULL REFERENCES hospital,
    ouc_code varchar(10) NOT NULL REFERENCES outlet,
    src_counter varchar(10) NOT NULL REFERENCES outlet,
    src_request varchar(100) NOT NULL DEFAULT '',
    secdate timestamp,
    srd_priority char(1) NOT NULL DEFAULT 'N',
    remark varchar(500) NOT NULL DEFAULT '',
    src_cancel char(1) NOT NULL DEFAULT 'N',
    src_cancelby varchar(20),
    src_cancelreason varchar(500),
    src_canceldate timestamp
);

CREATE TABLE store_request_item (
    srn_slno serial PRIMARY KEY,
    src_slno integer NOT NULL REFERENCES store_request ON DELETE CASCADE,
    itc_code varchar(20) NOT NULL REFERENCES item,
    srn_qty integer NOT NULL,
    srn_sanqty integer NOT NULL DEFAULT 0,
    srn_remark varchar(500) NOT NULL DEFAULT ''
);

CREATE TABLE user_menu_right (
    mhc_code varchar(10) NOT NULL REFERENCES hospital,
    usr_code varchar(20) NOT NULL,
    umr_module varchar(10) NOT NULL,
    cmenu_uniqueid varchar(100) NOT NULL,
    PRIMARY KEY (mhc_code, usr_code, umr_module, cmenu_uniqueid)
);
