-- The hospital database (MariaDB), plainest working form: the tables and views the program reads,
-- and the settings rows it needs to start. Loadable again at any time: mysql -uroot < db/schema.sql
-- Not here: the tables the program makes itself (account, acctjy<yyyy>, test.acctjy<COMNAME>)
-- and the dated ones (sn<yyyy>, ch<yyyymm>, the sites' jr/jy/js<yyyymm>, the claims' gi…<yyyymm>).
SET NAMES utf8mb4;

-- main database (WSREC.DBDir), site 01's visit database (JinryoDir 01) and site 02's (MisDir 02:
-- an oriental-medicine site), the claim databases ([h]igdata / [h]wgdata + site), the scratch database
CREATE DATABASE IF NOT EXISTS hosp CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS jinryo01 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS mis02 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS igdata01 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS wgdata01 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS higdata02 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS hwgdata02 CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS test CHARACTER SET utf8mb4;
USE hosp;

-- settings: su_kwamok '00' for the whole hospital, a site code for that site's rows
CREATE TABLE IF NOT EXISTS setup (
  su_kwamok VARCHAR(2) NOT NULL, su_no VARCHAR(3) NOT NULL, su_value VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (su_kwamok, su_no));

-- the sites: business registration number, sa_hanbang 'Y' = oriental medicine (WKSREC.kSetup11)
CREATE TABLE IF NOT EXISTS saupinfo (
  sa_code CHAR(2) NOT NULL PRIMARY KEY, sa_name VARCHAR(50) NOT NULL DEFAULT '',
  sa_no VARCHAR(20) NOT NULL DEFAULT '', sa_hanbang CHAR(1) NOT NULL DEFAULT 'N');

-- the base list: named values by group and code (clsBaseList)
CREATE TABLE IF NOT EXISTS baselist (
  bl_group VARCHAR(50) NOT NULL, bl_code VARCHAR(50) NOT NULL, bl_myung VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_group, bl_code));

-- items (hys: the oriental-medicine site's) and their dated prices (hjk)
CREATE TABLE IF NOT EXISTS ys (
  ys_code VARCHAR(8) NOT NULL PRIMARY KEY, ys_hmcode VARCHAR(4) NOT NULL DEFAULT '', ys_hcode VARCHAR(2) NOT NULL DEFAULT '',
  ys_yakgu VARCHAR(1) NOT NULL DEFAULT '0', ys_amp VARCHAR(1) NOT NULL DEFAULT '0', ys_etc3 VARCHAR(20) NOT NULL DEFAULT '',
  ys_etc4 VARCHAR(1) NOT NULL DEFAULT '', ys_notjumsu VARCHAR(1) NOT NULL DEFAULT '',
  ys_acctdept VARCHAR(20) NOT NULL DEFAULT '', ys_acctmyung VARCHAR(255) NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS hys LIKE ys;
CREATE TABLE IF NOT EXISTS jk (
  jk_code VARCHAR(8) NOT NULL, jk_ymd VARCHAR(8) NOT NULL, jk_ycode VARCHAR(8) NOT NULL DEFAULT '',
  jk_kormyung VARCHAR(255) NOT NULL DEFAULT '', jk_bogu VARCHAR(1) NOT NULL DEFAULT '', jk_jbgu VARCHAR(1) NOT NULL DEFAULT '',
  jk_sjgu VARCHAR(1) NOT NULL DEFAULT '', jk_bodanga DOUBLE NOT NULL DEFAULT 0, jk_jbdanga DOUBLE NOT NULL DEFAULT 0,
  jk_ildanga DOUBLE NOT NULL DEFAULT 0, PRIMARY KEY (jk_code, jk_ymd));
CREATE TABLE IF NOT EXISTS hjk LIKE jk;
-- each item with its latest price row
CREATE OR REPLACE VIEW yj AS SELECT ys.*, jk.* FROM ys JOIN jk ON jk.jk_code = ys.ys_code
  WHERE jk.jk_ymd = (SELECT MAX(j2.jk_ymd) FROM jk j2 WHERE j2.jk_code = ys.ys_code);
CREATE OR REPLACE VIEW hyj AS SELECT hys.*, hjk.* FROM hys JOIN hjk ON hjk.jk_code = hys.ys_code
  WHERE hjk.jk_ymd = (SELECT MAX(j2.jk_ymd) FROM hjk j2 WHERE j2.jk_code = hys.ys_code);

-- patients; insurance offices ('09' + office number); business places of car / industrial insurance
CREATE TABLE IF NOT EXISTS wj (wj_chart VARCHAR(8) NOT NULL PRIMARY KEY, wj_suname VARCHAR(50) NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS br (br_code VARCHAR(15) NOT NULL PRIMARY KEY, br_myung VARCHAR(100) NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS jh (
  jh_saupkiho VARCHAR(13) NOT NULL PRIMARY KEY, jh_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  jh_saupmyung VARCHAR(100) NOT NULL DEFAULT '', jh_etc2 VARCHAR(20) NOT NULL DEFAULT '');

-- claim batches of a month (cl_lock '1': completed)
CREATE TABLE IF NOT EXISTS chasulist (
  cl_auto BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY, cl_yh VARCHAR(1) NOT NULL DEFAULT '0', cl_saup VARCHAR(2) NOT NULL,
  cl_ym VARCHAR(6) NOT NULL, cl_weibgu VARCHAR(1) NOT NULL DEFAULT '', cl_sde VARCHAR(1) NOT NULL DEFAULT '',
  cl_gubun VARCHAR(1) NOT NULL DEFAULT '', cl_chasu VARCHAR(1) NOT NULL DEFAULT '', cl_yuhyung VARCHAR(2) NOT NULL DEFAULT '',
  cl_week VARCHAR(2) NOT NULL DEFAULT '', cl_chunggu VARCHAR(1) NOT NULL DEFAULT '0',
  cl_symd VARCHAR(8) NOT NULL DEFAULT '', cl_eymd VARCHAR(8) NOT NULL DEFAULT '', cl_lock VARCHAR(1) NOT NULL DEFAULT '',
  cl_chungno INT NOT NULL DEFAULT 0, cl_jupsuno VARCHAR(20) NOT NULL DEFAULT '', cl_jupsudate VARCHAR(8) NOT NULL DEFAULT '',
  cl_inuser VARCHAR(20) NOT NULL DEFAULT '', cl_indate VARCHAR(14) NOT NULL DEFAULT '', KEY (cl_saup, cl_ym));

-- admissions, bed history (bscode = ward 3 + room 4 + bed 2), wards and their fee codes, kitchen staff
CREATE TABLE IF NOT EXISTS ich (
  ch_auto BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY, ch_saup VARCHAR(2) NOT NULL, ch_chart VARCHAR(8) NOT NULL,
  ch_yuhyung VARCHAR(2) NOT NULL DEFAULT '', ch_ibymd VARCHAR(8) NOT NULL DEFAULT '', ch_startymd VARCHAR(8) NOT NULL DEFAULT '',
  ch_endymd VARCHAR(8) NOT NULL DEFAULT '', ch_jabo VARCHAR(1) NOT NULL DEFAULT '0', ch_etc2 VARCHAR(2) NOT NULL DEFAULT '',
  ch_kwamok VARCHAR(2) NOT NULL DEFAULT '', KEY (ch_saup, ch_chart));
CREATE TABLE IF NOT EXISTS bsh (
  bsh_itauto BIGINT NOT NULL, bsh_chart VARCHAR(8) NOT NULL, bsh_ibymd VARCHAR(8) NOT NULL, bsh_ymd VARCHAR(8) NOT NULL,
  bsh_jinchal VARCHAR(2) NOT NULL DEFAULT '', bsh_bscode VARCHAR(9) NOT NULL DEFAULT '', bsh_dc VARCHAR(1) NOT NULL DEFAULT '',
  PRIMARY KEY (bsh_itauto, bsh_ymd), KEY (bsh_chart, bsh_ibymd));
CREATE TABLE IF NOT EXISTS bs (
  bs_dong VARCHAR(3) NOT NULL, bs_sil VARCHAR(4) NOT NULL, bs_symd VARCHAR(8) NOT NULL,
  bs_eymd VARCHAR(8) NOT NULL DEFAULT '99991231', bs_gubun VARCHAR(2) NOT NULL DEFAULT '',
  bs_yewe VARCHAR(2) NOT NULL DEFAULT '', bs_yscode VARCHAR(8) NOT NULL DEFAULT '', PRIMARY KEY (bs_dong, bs_sil, bs_symd));
CREATE TABLE IF NOT EXISTS foodstaff (
  fs_saup VARCHAR(2) NOT NULL, fs_gubun CHAR(1) NOT NULL, fs_ymd VARCHAR(8) NOT NULL, fs_inwon DOUBLE NOT NULL DEFAULT 0,
  fs_grade INT NOT NULL DEFAULT 0, fs_yes VARCHAR(1) NOT NULL DEFAULT '', PRIMARY KEY (fs_saup, fs_gubun, fs_ymd));

-- meal orders per patient and day, slots b (breakfast), l (lunch), d (dinner), k (snack)
CREATE TABLE IF NOT EXISTS bl (
  bl_auto BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY, bl_yh VARCHAR(1), bl_saup VARCHAR(2) NOT NULL,
  bl_chart VARCHAR(8) NOT NULL, bl_ymd VARCHAR(8) NOT NULL, bl_bscode VARCHAR(9), bl_suname VARCHAR(50),
  bl_sex VARCHAR(1), bl_nai VARCHAR(3),
  bl_b_chk VARCHAR(2), bl_b_gubun VARCHAR(2), bl_b_name VARCHAR(60), bl_b_bgubun VARCHAR(2), bl_b_bname VARCHAR(60), bl_b_inuser VARCHAR(20), bl_b_indate VARCHAR(20), bl_b_upuser VARCHAR(20),
  bl_b_update VARCHAR(20), bl_b_user VARCHAR(20), bl_b_date VARCHAR(20), bl_b_cancel VARCHAR(2), bl_b_causer VARCHAR(20), bl_b_cadate VARCHAR(20), bl_b_memo VARCHAR(255),
  bl_l_chk VARCHAR(2), bl_l_gubun VARCHAR(2), bl_l_name VARCHAR(60), bl_l_bgubun VARCHAR(2), bl_l_bname VARCHAR(60), bl_l_inuser VARCHAR(20), bl_l_indate VARCHAR(20), bl_l_upuser VARCHAR(20),
  bl_l_update VARCHAR(20), bl_l_user VARCHAR(20), bl_l_date VARCHAR(20), bl_l_cancel VARCHAR(2), bl_l_causer VARCHAR(20), bl_l_cadate VARCHAR(20), bl_l_memo VARCHAR(255),
  bl_d_chk VARCHAR(2), bl_d_gubun VARCHAR(2), bl_d_name VARCHAR(60), bl_d_bgubun VARCHAR(2), bl_d_bname VARCHAR(60), bl_d_inuser VARCHAR(20), bl_d_indate VARCHAR(20), bl_d_upuser VARCHAR(20),
  bl_d_update VARCHAR(20), bl_d_user VARCHAR(20), bl_d_date VARCHAR(20), bl_d_cancel VARCHAR(2), bl_d_causer VARCHAR(20), bl_d_cadate VARCHAR(20), bl_d_memo VARCHAR(255),
  bl_k_chk VARCHAR(2), bl_k_gubun VARCHAR(2), bl_k_name VARCHAR(60), bl_k_bgubun VARCHAR(2), bl_k_bname VARCHAR(60), bl_k_inuser VARCHAR(20), bl_k_indate VARCHAR(20), bl_k_upuser VARCHAR(20),
  bl_k_update VARCHAR(20), bl_k_user VARCHAR(20), bl_k_date VARCHAR(20), bl_k_cancel VARCHAR(2), bl_k_causer VARCHAR(20), bl_k_cadate VARCHAR(20), bl_k_memo VARCHAR(255),
  bl_ycheck VARCHAR(1) DEFAULT '0', bl_etc1 VARCHAR(255), bl_etc2 VARCHAR(255), bl_etc3 VARCHAR(255),
  bl_etc4 VARCHAR(255), bl_etc5 VARCHAR(255), bl_etc6 VARCHAR(255), bl_etc7 VARCHAR(255), bl_etc8 VARCHAR(255),
  bl_etc9 VARCHAR(255), bl_etc10 VARCHAR(255), KEY (bl_saup, bl_ymd, bl_chart));

-- base departments per site, type and account kind (frmAcctKicho.TableCreate's columns and key):
-- every sender reads it, whether or not 기초등록 was ever opened
CREATE TABLE IF NOT EXISTS acctbase (
  ab_saup CHAR(2) NOT NULL, ab_weibgu VARCHAR(3) DEFAULT '' NOT NULL, ab_yuhyung VARCHAR(2) DEFAULT '' NOT NULL,
  ab_trcode VARCHAR(20) DEFAULT '', ab_trmyung VARCHAR(255) DEFAULT '', ab_dept VARCHAR(20) DEFAULT '',
  ab_deptmyung VARCHAR(255) DEFAULT '', ab_dc CHAR(1) DEFAULT '0' NOT NULL, ab_etc1 VARCHAR(255) DEFAULT '',
  ab_etc2 VARCHAR(255) DEFAULT '', ab_etc3 VARCHAR(255) DEFAULT '', ab_etc4 VARCHAR(255) DEFAULT '',
  ab_etc5 VARCHAR(255) DEFAULT '', PRIMARY KEY (ab_saup, ab_weibgu, ab_yuhyung, ab_dc));

-- the settings the program needs (kept when already there)
INSERT IGNORE INTO saupinfo VALUES ('01', '본원', '123-45-67890', 'N'), ('02', '한방병원', '234-56-78901', 'Y');
INSERT IGNORE INTO setup VALUES
  ('00', '199', 'Y,a,127.0.0.1,14330,dzicube'),  -- accounting interface on, server, port, database
  ('00', '002', 'A'),                              -- this branch (M: the cook threshold of two)
  ('00', '032', 'N'),                              -- Y: meals counted from the stay's start, not admission
  ('00', '150', 'Y,20240101'),                     -- meal charges added from this date
  ('00', '152', 'Y,20240101'),                     -- ward charges added from this date
  ('01', '031', 'N'), ('02', '031', 'N');          -- per site; M: the other meal-subsidy thresholds
INSERT IGNORE INTO baselist VALUES
  ('ACCT', 'IP', '127.0.0.1'), ('ACCT', 'PORT', '14330'), ('ACCT', 'DBNAME', 'dzicube'),
  ('ACCT', 'ID', 'dzicube'), ('ACCT', 'PASSWORD', 'YOUR_DB_PASSWORD'),
  ('InnoDB사용', 'InnoDB사용여부', 'N');           -- Y: the yearly acctjy tables as InnoDB
