-- The cash close shifts and bills the page reads and writes.
CREATE TABLE user_cash_close_shift (
    ucc_id serial PRIMARY KEY,
    mh_code varchar(20) NOT NULL,
    us_code varchar(20) NOT NULL,
    ucc_status char(1) NOT NULL,
    ucd_stdate timestamp NOT NULL,
    ucd_eddate timestamp,
    ucc_date timestamp,
    ucc_amount numeric(14, 2)
);

CREATE TABLE bills (
    bill_id serial PRIMARY KEY,
    mh_code varchar(20) NOT NULL,
    us_code varchar(20) NOT NULL,
    bill_date timestamp NOT NULL,
    bill_amount numeric(14, 2) NOT NULL
);
