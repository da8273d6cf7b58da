-- Test data: customers, receipts, bills, categories and one saved settlement.
INSERT INTO customer (cn_code, cuc_name) VALUES ('INS1', 'Star Health'), ('INS2', 'Care Insurance');
INSERT INTO receipt (rcc_slno, rc_no, rcc_finyear, rcd_date, cn_code, cash, card, cheque, dd, bank, rcc_chqddno, bank_no, rcc_balance, rcc_finish) VALUES
  (1, '000101', 2026, '2026-12-01', 'INS1', 1000, 0, 500, 0, 0, 'CHQ77', NULL, NULL, 'N'),
  (2, '000102', 2025, '2025-12-01', 'INS1', 300, 0, 0, 0, 0, NULL, NULL, NULL, 'N'),
  (3, '000102', 2026, '2026-12-02', 'INS1', 400, 0, 0, 0, 0, NULL, NULL, NULL, 'N'),
  (4, '000103', 2026, '2026-12-03', 'INS1', 300, 0, 0, 0, 0, NULL, NULL, 0, 'Y'),
  (5, '000104', 2026, '2026-12-04', 'INS1', 0, 0, 0, 0, 0, NULL, NULL, NULL, 'N'),
  (6, '000105', 2026, '2026-12-05', 'INS1', 100, 0, 0, 0, 0, NULL, NULL, NULL, 'N'),
  (7, '000106', 2026, '2026-12-06', 'INS1', 1000, 0, 0, 0, 0, NULL, NULL, 700, 'N');
INSERT INTO bill (bmc_slno, module, bm_no, bmd_date, pt_no, ptc_name, ou_code, cn_code, bm_amount) VALUES
  (1, 'OPC', '000201', '2026-11-01', '000501', 'RAVI KUMAR', 'OU1', 'INS1', 1000),
  (2, 'IPC', '000202', '2026-11-02', '000502', 'ANITA DESAI', 'OU1', 'INS1', 800),
  (3, 'PBL', '000203', '2026-11-03', '000501', 'RAVI KUMAR', 'OU1', 'INS1', 300),
  (4, 'OPC', '000204', '2026-11-04', '000504', 'JOHN MATHEW', 'OU1', 'INS2', 600),
  (5, 'BIL', '000205', '2026-11-05', '000503', 'RAHUL NAIR', 'OU1', 'INS1', 500),
  (6, 'OPC', '000206', '2026-11-06', '000505', 'MEERA PILLAI', 'OU1', 'INS1', 500);
INSERT INTO rejection_category (rjc_code, rjc_reason, rjc_remarks) VALUES
  ('DOC', 'Documents missing', 'Claim papers incomplete'),
  ('TAR', 'Tariff difference', 'Billed above the agreed tariff');
INSERT INTO settlement (rcn_sl, rcc_slno, module, bmc_slno, rcn_amount, rcn_extamt, rcn_pendamt, rcn_disput, rdn_discount, rcc_claimno,
  rcc_remarks, rjc_code, rjc_reason, claim_status, us_code, rcd_entereddate) VALUES
  (1, 4, 'PBL', 3, 300, 0, 0, 0, 0, 'CL1', 'Full', NULL, NULL, 'F', 'ADMIN', '2026-12-03 10:00:00'),
  (2, 7, 'OPC', 6, 300, 0, 200, 0, 0, 'CL2', 'Part paid', 'DOC', 'Documents missing', 'P', 'ADMIN', '2026-12-06 10:00:00');
