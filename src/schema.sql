-- The clinic database (SuClient.ini [0002] 04, default cs2002) with the tables evleDor reads and
-- writes, and the update server's database CPM, which ServerConnectMariaDB opens.
CREATE DATABASE IF NOT EXISTS cs2002;
CREATE DATABASE IF NOT EXISTS CPM;
USE cs2002;
CREATE TABLE IF NOT EXISTS setup (
  su_kwamok VARCHAR(10) NOT NULL DEFAULT '',
  su_no VARCHAR(10) NOT NULL DEFAULT '',
  su_value VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (su_kwamok, su_no)
);
CREATE TABLE IF NOT EXISTS doctor (
  doctor_saup VARCHAR(10) NOT NULL DEFAULT '',
  doctor_ymd VARCHAR(8) NOT NULL DEFAULT '',
  doctor_jungji VARCHAR(8) NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS hosbackuplog (
  hbl_code VARCHAR(50) NOT NULL DEFAULT '',
  hbl_sendgubun VARCHAR(1) NOT NULL DEFAULT '',
  hbl_myung VARCHAR(100) NOT NULL DEFAULT '',
  hbl_pathgubun VARCHAR(10) NOT NULL DEFAULT '',
  hbl_backuppath VARCHAR(255) NOT NULL DEFAULT '',
  hbl_symd VARCHAR(8) NOT NULL DEFAULT '',
  hbl_stime VARCHAR(6) NOT NULL DEFAULT '',
  hbl_eymd VARCHAR(8) NOT NULL DEFAULT '',
  hbl_etime VARCHAR(6) NOT NULL DEFAULT '',
  hbl_gubun VARCHAR(2) NOT NULL DEFAULT '',
  hbl_dblist TEXT,
  hbl_completedblist TEXT,
  hbl_filecopypath TEXT,
  hbl_errormsg TEXT,
  hbl_settings TEXT,
  hbl_etc1 VARCHAR(255) NOT NULL DEFAULT '',
  hbl_etc2 VARCHAR(255) NOT NULL DEFAULT '',
  hbl_etc3 VARCHAR(255) NOT NULL DEFAULT '',
  hbl_etc4 VARCHAR(255) NOT NULL DEFAULT '',
  hbl_etc5 VARCHAR(255) NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS hosbackupcheck (
  hbc_setting VARCHAR(10) NOT NULL DEFAULT '',
  hbc_port VARCHAR(10) NOT NULL DEFAULT '',
  hbc_databasename VARCHAR(64) NOT NULL DEFAULT '',
  hbc_tablename VARCHAR(64) NOT NULL DEFAULT '',
  hbc_weekday VARCHAR(3) NOT NULL DEFAULT '',
  hbc_updatetime DATETIME NULL,
  PRIMARY KEY (hbc_setting, hbc_port, hbc_databasename, hbc_tablename, hbc_weekday)
);
CREATE TABLE IF NOT EXISTS baselist (
  bl_gubun VARCHAR(10) NOT NULL DEFAULT '',
  bl_code VARCHAR(10) NOT NULL DEFAULT '',
  bl_myung VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (bl_gubun, bl_code)
);
