-- The tables that the discount voucher search reads, in their plainest form.
CREATE TABLE PATIENT (
    PT_NO       varchar(20) PRIMARY KEY,
    PTC_PTNAME  varchar(100) NOT NULL
);

CREATE TABLE USERS (
    USC_CODE    varchar(20) PRIMARY KEY,
    USC_NAME    varchar(100) NOT NULL
);

-- Discount vouchers: DMC_CACR is C for cash, R for credit.
CREATE TABLE DISCOUNTMASTER (
    DMC_SLNO    varchar(20) PRIMARY KEY,
    DM_NO       varchar(20) NOT NULL,
    DMN_NETAMT  numeric(12, 2) NOT NULL,
    DMC_CACR    char(1) NOT NULL
);

-- In-patient receipts: IPC_MHCODE is the hospital, IRC_CANCEL is C when cancelled.
CREATE TABLE IPRECEIPT (
    IRC_SLNO     varchar(20) PRIMARY KEY,
    IR_NO        varchar(20) NOT NULL,
    IRD_DATE     timestamp NOT NULL,
    IPC_MHCODE   varchar(10) NOT NULL,
    PT_NO        varchar(20) NOT NULL REFERENCES PATIENT,
    DMC_SLNO     varchar(20) NOT NULL REFERENCES DISCOUNTMASTER,
    USC_CODE     varchar(20) NOT NULL REFERENCES USERS,
    IRN_DISCOUNT numeric(12, 2) NOT NULL,
    IRC_DESC     varchar(200),
    IRC_CANCEL   char(1)
);

-- Oracle's trunc(date) for the page's date filter.
CREATE FUNCTION trunc(timestamp) RETURNS date AS 'SELECT $1::date' LANGUAGE sql IMMUTABLE;
