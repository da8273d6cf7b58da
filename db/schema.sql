-- Bill settlement tables (MariaDB). Receipts, bills and customers come from other screens of the
-- larger program; this page reads them and writes settlements, receipt balances and bill locks.

CREATE TABLE hospital_setting (
  hs_id INT PRIMARY KEY,
  hs_decimal INT NOT NULL,            -- decimals shown for amounts
  hs_procmarking CHAR(1) NOT NULL     -- procedure marking on (Y) or off (N)
);
INSERT INTO hospital_setting (hs_id, hs_decimal, hs_procmarking) VALUES (1, 2, 'N');

-- insurers and corporate payers
CREATE TABLE customer (
  cn_code VARCHAR(10) PRIMARY KEY,
  cuc_name VARCHAR(100) NOT NULL
);

-- receipt batches: money received from a customer
CREATE TABLE receipt (
  rcc_slno INT AUTO_INCREMENT PRIMARY KEY,
  rc_no CHAR(6) NOT NULL,             -- zero-padded receipt number
  rcc_finyear INT NOT NULL,
  rcd_date DATE NOT NULL,
  cn_code VARCHAR(10) NOT NULL REFERENCES customer (cn_code),
  cash DECIMAL(14,2) NOT NULL DEFAULT 0,
  card DECIMAL(14,2) NOT NULL DEFAULT 0,
  cheque DECIMAL(14,2) NOT NULL DEFAULT 0,
  dd DECIMAL(14,2) NOT NULL DEFAULT 0,
  bank DECIMAL(14,2) NOT NULL DEFAULT 0,
  rcc_chqddno VARCHAR(30),            -- cheque, DD or card number
  bank_no VARCHAR(30),                -- bank reference
  rcc_balance DECIMAL(14,2),          -- left to settle; NULL until the page works it out
  rcc_finish CHAR(1) NOT NULL DEFAULT 'N',
  KEY (rc_no)
);

-- bills of the modules OPC, IPC, PBL, BIL and OPR
CREATE TABLE bill (
  bmc_slno INT AUTO_INCREMENT PRIMARY KEY,
  module CHAR(3) NOT NULL,
  bm_no CHAR(6) NOT NULL,             -- zero-padded bill number
  bmd_date DATE NOT NULL,
  pt_no VARCHAR(20) NOT NULL,
  ptc_name VARCHAR(100) NOT NULL,
  ou_code VARCHAR(10) NOT NULL,
  cn_code VARCHAR(10) NOT NULL REFERENCES customer (cn_code),
  bm_amount DECIMAL(14,2) NOT NULL,   -- amount billed to the customer
  KEY (bm_no)
);

CREATE TABLE rejection_category (
  rjc_code VARCHAR(25) PRIMARY KEY,
  rjc_reason VARCHAR(255) NOT NULL,
  rjc_remarks VARCHAR(255)
);

-- one bill settled against one receipt
CREATE TABLE settlement (
  rcn_sl INT AUTO_INCREMENT PRIMARY KEY,
  rcc_slno INT NOT NULL REFERENCES receipt (rcc_slno),
  module CHAR(3) NOT NULL,
  bmc_slno INT NOT NULL REFERENCES bill (bmc_slno),
  rcn_amount DECIMAL(14,2) NOT NULL,  -- net paid: paid less extra
  rcn_extamt DECIMAL(14,2) NOT NULL DEFAULT 0,
  rcn_pendamt DECIMAL(14,2) NOT NULL DEFAULT 0,
  rcn_disput DECIMAL(14,2) NOT NULL DEFAULT 0,
  rdn_discount DECIMAL(14,2) NOT NULL DEFAULT 0,
  rcc_claimno VARCHAR(50),
  rcc_remarks VARCHAR(255),
  rjc_code VARCHAR(25),
  rjc_reason VARCHAR(255),
  claim_status CHAR(1),               -- F full, P partial, R rejected
  us_code VARCHAR(20),
  rcd_entereddate DATETIME NOT NULL,
  rcd_editdate DATETIME,
  rcn_cancel CHAR(1) NOT NULL DEFAULT 'N',
  rcn_cancelremarks VARCHAR(255)
);

-- bills being worked on, so that two users do not settle the same bill at once
CREATE TABLE bill_lock (
  lock_id INT AUTO_INCREMENT PRIMARY KEY,
  module CHAR(3) NOT NULL,
  bmc_slno VARCHAR(20) NOT NULL,
  client_ip VARCHAR(50),
  us_code VARCHAR(50)
);
