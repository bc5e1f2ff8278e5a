-- The sign-up database (frmSignup through modDB), for PostgreSQL reached through ODBC.
-- Load with: psql -d dalnenix -f DalneNix.sql
CREATE TABLE IF NOT EXISTS DalnenixUser (
    IDX varchar(50) PRIMARY KEY,
    ID varchar(50) NOT NULL UNIQUE,
    Password varchar(200),
    UserLevel integer,
    Name varchar(100),
    NickName varchar(100),
    SEX integer,
    EMail varchar(200),
    HP varchar(50),
    Tel varchar(50),
    Fax varchar(50),
    Nation varchar(100),
    Address varchar(300),
    Birthday varchar(8),
    HomePage varchar(200),
    Remark text,
    UserMsg varchar(200),
    CreateDate timestamp
);

CREATE TABLE IF NOT EXISTS bms_user (
    IDX varchar(50) PRIMARY KEY,
    id varchar(50),
    name varchar(100),
    sex integer,
    Nickname varchar(100),
    birthday varchar(8),
    Hp varchar(50),
    Email varchar(200),
    homepage varchar(200),
    HomeTel varchar(50),
    HomeFax varchar(50),
    HomeAddress varchar(300),
    Remark text
);

CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp AS 'SELECT localtimestamp' LANGUAGE sql;
