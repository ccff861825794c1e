-- Stands in for the accounting server (SQL Server): the schema of the MariaDB database that
-- AcctServer runs the program's SQL Server statements on. Columns as the program's statements
-- use them, plainest form, no data rows (test fixtures add them). Load with:
--   mysql -uroot < stubs/AcctServer/schema.sql
DROP DATABASE IF EXISTS dzicube;
CREATE DATABASE dzicube CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE dzicube;

-- Companies by business number (10 digits, no dashes); CoCdSearch takes the latest fr_dt.
CREATE TABLE za_company_dorritor (
  co_cd  VARCHAR(10) NOT NULL,
  reg_nb VARCHAR(13),
  fr_dt  VARCHAR(8),
  PRIMARY KEY (co_cd)
);

-- Business places (divisions) by business number.
CREATE TABLE za_div_dorritor (
  co_cd  VARCHAR(10) NOT NULL,
  div_cd VARCHAR(10) NOT NULL,
  reg_nb VARCHAR(13),
  PRIMARY KEY (co_cd, div_cd)
);

-- Trading partners; tr_cd must be unique per company (and not 'A' or blank).
CREATE TABLE za_trade_dorritor (
  co_cd VARCHAR(10) NOT NULL,
  tr_cd VARCHAR(20) NOT NULL,
  tr_nm VARCHAR(100),
  PRIMARY KEY (co_cd, tr_cd)
);

-- Departments; dept_cd must be unique per company (and not 'A' or blank).
CREATE TABLE za_dept_dorritor (
  co_cd   VARCHAR(10) NOT NULL,
  dept_cd VARCHAR(20) NOT NULL,
  dept_nm VARCHAR(100),
  PRIMARY KEY (co_cd, dept_cd)
);

-- Management-item types per account (become ccode_ty, dcode_ty, user1_ty, user2_ty).
CREATE TABLE za_acct_dorritor (
  co_cd     VARCHAR(10) NOT NULL,
  acct_cd   VARCHAR(10) NOT NULL,
  deptcd_ty VARCHAR(10),
  pjtcd_ty  VARCHAR(10),
  user1_ty  VARCHAR(10),
  user2_ty  VARCHAR(10),
  PRIMARY KEY (co_cd, acct_cd)
);

-- Account codes (at most 8 characters).
CREATE TABLE za_acct_daikin (
  co_cd   VARCHAR(10) NOT NULL,
  acct_cd VARCHAR(8) NOT NULL,
  acct_nm VARCHAR(100),
  PRIMARY KEY (co_cd, acct_cd)
);

-- Departments named after claim months ('YYYY.MM'); to_dt NULL or '' while in use.
CREATE TABLE za_dept_daikin (
  co_cd   VARCHAR(10) NOT NULL,
  dept_cd VARCHAR(20) NOT NULL,
  dept_nm VARCHAR(100),
  to_dt   VARCHAR(8) NULL,
  PRIMARY KEY (co_cd, dept_cd)
);

-- Journal lines the program posts. Debit and credit lines share ln_sq, so the key is a surrogate id.
CREATE TABLE autodocu_simple (
  id       BIGINT NOT NULL AUTO_INCREMENT,
  co_cd    VARCHAR(10),
  in_dt    VARCHAR(8),
  in_sq    INT,
  ln_sq    INT,
  div_cd   VARCHAR(10),
  drcr_fg  VARCHAR(1),
  acct_cd  VARCHAR(8),
  acct_am  DECIMAL(19,2),
  rmk_dc   VARCHAR(500),
  rmk_dck  VARCHAR(100),
  ccode_ty VARCHAR(10),
  ct_dept  VARCHAR(20),
  dcode_ty VARCHAR(10),
  pjt_cd   VARCHAR(20),
  ct_am    DECIMAL(19,2),
  isu_doc  VARCHAR(200),
  tr_nm    VARCHAR(100),
  tr_cd    VARCHAR(20),
  user1_ty VARCHAR(10),
  user2_ty VARCHAR(10),
  logic_cd VARCHAR(2),
  PRIMARY KEY (id),
  KEY ix_autodocu_day (co_cd, in_dt, in_sq)
);
