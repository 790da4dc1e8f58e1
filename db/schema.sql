-- The pharmacy store's tables that the PO Conversion page reads and writes.

CREATE TABLE IF NOT EXISTS hospital (
    ho_code varchar(10) PRIMARY KEY,
    hon_inventorydecimal integer,
    hon_decimal integer
);

CREATE TABLE IF NOT EXISTS financial_year (
    fy_code varchar(10) PRIMARY KEY,
    fy_from date NOT NULL,
    fy_to date NOT NULL
);

CREATE TABLE IF NOT EXISTS supplier (
    su_code varchar(10) PRIMARY KEY,
    suc_name varchar(100) NOT NULL,
    suc_delivery varchar(100)
);

CREATE TABLE IF NOT EXISTS manufacturer (
    mf_code varchar(10) PRIMARY KEY,
    mfc_desc varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS item (
    it_code varchar(10) PRIMARY KEY,
    itc_desc varchar(100) NOT NULL,
    mc_code varchar(10),
    mcc_alias varchar(50)
);

-- A supplier's quotation (quc_slno) against a quotation number (qu_no) of a hospital's store.
CREATE TABLE IF NOT EXISTS quotation (
    quc_slno varchar(20) PRIMARY KEY,
    qu_no varchar(20) NOT NULL,
    ho_code varchar(10) NOT NULL REFERENCES hospital,
    quc_storecounter varchar(10) NOT NULL,
    su_code varchar(10) REFERENCES supplier,
    mf_code varchar(10) REFERENCES manufacturer,
    quc_date date NOT NULL DEFAULT current_date,
    quc_edd date,
    quc_validupto date,
    quc_converted boolean NOT NULL DEFAULT false
);

CREATE TABLE IF NOT EXISTS quotation_item (
    quc_slno varchar(20) NOT NULL REFERENCES quotation,
    it_code varchar(10) NOT NULL REFERENCES item,
    qun_qty numeric(14,4) NOT NULL,
    qun_freeqty numeric(14,4) NOT NULL DEFAULT 0,
    qun_rate numeric(14,4) NOT NULL,
    qun_mrp numeric(14,4),
    tx_code varchar(10),
    qun_taxamt numeric(14,4) NOT NULL DEFAULT 0,
    qun_disper numeric(7,4) NOT NULL DEFAULT 0,
    qun_disamt numeric(14,4) NOT NULL DEFAULT 0,
    qun_netamt numeric(14,4) NOT NULL,
    PRIMARY KEY (quc_slno, it_code)
);

CREATE TABLE IF NOT EXISTS purchase_order (
    pom_no serial PRIMARY KEY,
    pom_date timestamp NOT NULL,
    pom_financeyear varchar(10),
    pom_type char(1) NOT NULL,
    pom_suppliercode varchar(10) NOT NULL REFERENCES supplier,
    pom_manufacturercode varchar(10),
    pom_user varchar(20) NOT NULL,
    pom_amount numeric(14,4) NOT NULL,
    pom_taxamount numeric(14,4) NOT NULL,
    pom_storecode varchar(10) NOT NULL,
    pom_mhcode varchar(10) NOT NULL,
    pom_validupto date,
    pom_eddate date,
    pom_payment varchar(100),
    quc_slno varchar(20) NOT NULL REFERENCES quotation
);

CREATE TABLE IF NOT EXISTS purchase_order_item (
    pom_no integer NOT NULL REFERENCES purchase_order,
    pod_date timestamp NOT NULL,
    pod_item varchar(10) NOT NULL REFERENCES item,
    pod_quotdocnum varchar(20),
    pod_qunum varchar(20),
    pod_itemqty numeric(14,4) NOT NULL,
    pod_freeqty numeric(14,4) NOT NULL,
    pod_itemrate numeric(14,4) NOT NULL,
    pod_orgmrp numeric(14,4),
    pod_taxcode varchar(10),
    pod_taxamount numeric(14,4) NOT NULL,
    pod_disper numeric(7,4) NOT NULL,
    pod_disamount numeric(14,4) NOT NULL,
    pod_value numeric(14,4) NOT NULL,
    pod_delaydate date,
    pod_storecode varchar(10) NOT NULL,
    pod_mhcode varchar(10) NOT NULL
);
