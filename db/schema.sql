-- Tables of the Patient Wise Package Selection screen (PostgreSQL).
CREATE TABLE hospital (
    ho_code     varchar(10) PRIMARY KEY,
    ho_name     varchar(100) NOT NULL,
    ho_decimal  integer NOT NULL DEFAULT 2
);

CREATE TABLE patient (
    ptno        varchar(10) PRIMARY KEY,
    salutn      varchar(10),
    ptc_ptname  varchar(100) NOT NULL,
    ptc_loadd1  varchar(100),
    ptc_loadd2  varchar(100),
    ptc_loadd3  varchar(100),
    ptc_loadd4  varchar(100),
    age         varchar(20)
);

-- Messages that the medical records department keeps on a patient's file.
CREATE TABLE mrd_patient_message (
    ptno        varchar(10) NOT NULL REFERENCES patient,
    descr       varchar(200) NOT NULL
);

CREATE TABLE package (
    pk_code     varchar(10) PRIMARY KEY,
    pkc_desc    varchar(200) NOT NULL,
    amount      numeric(12, 3) NOT NULL
);

CREATE TABLE ip_admission (
    ipno        varchar(15) PRIMARY KEY,
    ptno        varchar(10) NOT NULL REFERENCES patient,
    ho_code     varchar(10) NOT NULL REFERENCES hospital,
    ipd_date    timestamp NOT NULL,
    ipd_disc    timestamp,
    bedno       varchar(10),
    rmcatg      varchar(50),
    docname     varchar(100),
    pkc_status  char(1) NOT NULL DEFAULT 'N',
    pk_code     varchar(10) REFERENCES package
);

CREATE TABLE discharge_bill (
    dmc_slno    serial PRIMARY KEY,
    ipno        varchar(15) NOT NULL REFERENCES ip_admission
);

-- Bill items of an admission, mapped to a package when pk_code is set.
CREATE TABLE ip_bill_item (
    ipno        varchar(15) NOT NULL REFERENCES ip_admission,
    item_name   varchar(100) NOT NULL,
    amount      numeric(12, 3) NOT NULL,
    pk_code     varchar(10) REFERENCES package
);

CREATE TABLE patient_package (
    ipno        varchar(15) NOT NULL REFERENCES ip_admission,
    ptno        varchar(10) NOT NULL REFERENCES patient,
    pk_code     varchar(10) NOT NULL REFERENCES package,
    stdate      date NOT NULL,
    duration    integer NOT NULL,
    enddate     date NOT NULL,
    amount      numeric(12, 3) NOT NULL,
    PRIMARY KEY (ipno, pk_code)
);
