-- Rows the program presumes.
-- SETUP keys (SetupDao constants = SETUP.NAME / GROUP_NAME):
--   KEY_AUTO_UPDATE = 'AUTO_UPDATE', KEY_CUSTOMER_BLOCK_INVOICE_COUNT = 'CUSTOMER_BLOCK_INVOICE_COUNT',
--   KEY_DELIVERY_DATE = 'DELIVERY_DATE', KEY_NEGATIVE_INVENTORY = 'NEGATIVE_INVENTORY',
--   KEY_TERM_EXCLUDE = 'TERM_EXCLUDE' (rows TERM_EXCLUDE1..n, GROUP_NAME 'TERM_EXCLUDE', TEXT_VALUE = TERMS.CODE).
-- View module procedures (written per area; list: no parameters, search/detail: @param varchar):
--   REMIT001_LIST, REMIT001_LIST_POSTED, REMIT001_SEARCH, REMIT001_DETAIL
--   INV_ADJ_1_LIST, INV_ADJ_1_LIST_POSTED, INV_ADJ_1_SEARCH, INV_ADJ_1_DETAIL
--   INV_ADJ_2_LIST, INV_ADJ_2_LIST_POSTED, INV_ADJ_2_SEARCH, INV_ADJ_2_DETAIL
--   LS001_LIST, LS001_LIST_POSTED, LS001_SEARCH, LS001_DETAIL
--   ACCT001_LIST, ACCT001_LIST_RELEASED, ACCT001_SEARCH, ACCT001_DETAIL
--   CASH001_LIST, CASH001_LIST_POSTED, CASH001_SEARCH, CASH001_DETAIL
--   CASH002_LIST, CASH002_LIST_DEPOSITED, CASH002_SEARCH, CASH002_DETAIL
--   SCH001_LIST, SCH001_SEARCH, SCH001_DETAIL

INSERT INTO USER_GROUP (GROUPNO, DESCRIPTION) VALUES
    ('ADMIN', 'ADMINISTRATORS'),
    ('MANAGER', 'MANAGERS'),
    ('CLERK', 'CLERKS');
INSERT INTO USERS (USERID, USERNAME, PASSWORD, TYPE, GROUPNO, ACTIVE) VALUES
    ('ADMIN', 'ADMINISTRATOR', '', 'ADMIN', 'ADMIN', 1),
    ('MANAGER', 'MANAGER', '', 'MANAGER', 'MANAGER', 1),
    ('CLERK', 'CLERK', '', 'CLERK', 'CLERK', 1);
GO

INSERT INTO OBJECTS (OBJECT_CODE, DESCRIPTION, MODULE) VALUES
    ('10001', 'User', 'SYSTEM'),
    ('10003', 'Object Registration', 'SYSTEM'),
    ('10004', 'Group Template', 'SYSTEM'),
    ('20001', 'Collection', 'CNC'),
    ('20005', 'Posted Collection Summary', 'CNC'),
    ('20006', 'Posted Remittance Summary', 'CNC'),
    ('20007', 'Posted Credit Memo', 'CNC'),
    ('20008', 'Posted Debit Memo', 'CNC'),
    ('20009', 'Posted Invoice', 'CNC'),
    ('20010', 'Adjustments', 'CNC'),
    ('20011', 'Adjustment Type', 'CNC'),
    ('20012', 'Mode of Payment', 'CNC'),
    ('20018', 'Mode of Payment Maintenance', 'CNC'),
    ('30001', 'RR Summary', 'REPORTS'),
    ('30002', 'General Ledger', 'REPORTS'),
    ('30003', 'Subsidiary Ledger', 'REPORTS'),
    ('30004', 'GL Trend', 'REPORTS'),
    ('30005', 'Statement of Account', 'REPORTS'),
    ('30006', 'Account Aging', 'REPORTS'),
    ('30007', 'AR per Agent', 'REPORTS'),
    ('30008', 'Daily Sale', 'REPORTS'),
    ('30009', 'Weekly Sale', 'REPORTS'),
    ('30010', 'Monthly Sale', 'REPORTS'),
    ('30011', 'Daily Delivery Remittance', 'REPORTS'),
    ('30012', 'Weekly Delivery Remittance', 'REPORTS'),
    ('30013', 'Monthly Delivery Remittance', 'REPORTS'),
    ('30014', 'Daily Collection Remittance', 'REPORTS'),
    ('30015', 'Weekly Collection Remittance', 'REPORTS'),
    ('30016', 'Monthly Collection Remittance', 'REPORTS'),
    ('30017', 'Product', 'REPORTS'),
    ('30018', 'Customer', 'REPORTS');
INSERT INTO GROUP_RIGHTS (GROUPNO, OBJECT_CODE, ACTION) SELECT 'ADMIN', OBJECT_CODE, 'LIST' FROM OBJECTS;
INSERT INTO GROUP_RIGHTS (GROUPNO, OBJECT_CODE, ACTION) SELECT 'ADMIN', OBJECT_CODE, 'NEW' FROM OBJECTS;
INSERT INTO GROUP_RIGHTS (GROUPNO, OBJECT_CODE, ACTION) SELECT 'ADMIN', OBJECT_CODE, 'ERASE' FROM OBJECTS;
INSERT INTO GROUP_RIGHTS (GROUPNO, OBJECT_CODE, ACTION) VALUES ('CLERK', '20001', 'LIST');
GO

INSERT INTO MAINMENU (IDNO, MENU_NAME, DESCRIPTION) VALUES
    ('1', 'Button1', 'System Administrator'),
    ('2', 'Button2', 'Reports And Analysis'),
    ('3', 'Button3', 'Credit and Collection'),
    ('4', 'Button4', 'Planning'),
    ('5', 'Button5', 'Warehouse and Billing'),
    ('6', 'Button6', 'Purchasing'),
    ('7', 'Button7', 'Accounting'),
    ('8', 'Button8', 'Cashier');
INSERT INTO GROUP_MENU (GROUPNO, IDNO) SELECT 'ADMIN', IDNO FROM MAINMENU;
INSERT INTO GROUP_MENU (GROUPNO, IDNO) VALUES ('CLERK', '3');
GO

INSERT INTO ROLES (ID, DESCRIPTION) VALUES
    ('INVT_ADJUST', 'Adjust inventory'),
    ('DISB_RELEASED', 'Release disbursement'),
    ('DISB_REOPEN', 'Reopen disbursement'),
    ('DISB_CANCEL', 'Cancel disbursement'),
    ('DISB_UPDATE_AFT', 'Update disbursement after release'),
    ('TRADE_DELETE_ADJ', 'Delete supplier adjustment'),
    ('RR_POST', 'Post remittance'),
    ('RR_REOPEN', 'Reopen remittance'),
    ('RR_DELETE', 'Delete remittance'),
    ('RR_DATE_UPDATE', 'Change remittance of another date'),
    ('RR_REPRINT', 'Reprint remittance reports'),
    ('BLOCK_CUSTOMER', 'Block customer'),
    ('UNBLOCK_CUSTOMER', 'Unblock customer'),
    ('ORDER_APPROVE', 'Approve order for invoicing'),
    ('ORDER_DISAPPROVE', 'Disapprove order for invoicing'),
    ('INVOICE_REOPEN', 'Reopen invoice');
INSERT INTO GROUP_ACCESS_ROLE (GROUP_ACCESS_ID, ROLE_ID, CREATED_BY) SELECT 'ADMIN', ID, 'ADMIN' FROM ROLES;
GO

INSERT INTO COMPANY (IDNO, NAME, ADDRESS) VALUES ('01', 'MAIN COMPANY', '');
INSERT INTO USER_COMPANY (USERID, IDNO) VALUES ('ADMIN', '01');
GO

INSERT INTO REFERENCENO (IDNO, NAME, PREFIX, NEXT_NO) VALUES
    ('1001', 'SALES INVOICE', 'SI', 100000),
    ('1002', 'LOADING SUMMARY', 'LS', 100000),
    ('1003', 'REMITTANCE', 'RR', 100000),
    ('1004', 'COLLECTION SUMMARY', 'CS', 100000),
    ('1005', 'INVOICE ADJUSTMENT', 'IA', 100000),
    ('1006', 'RETURN', 'RT', 100000),
    ('1007', 'RECEIVING', 'RC', 100000),
    ('1008', 'SPOILAGE', 'SP', 100000),
    ('1009', 'DEBIT MEMO', 'DM', 100000),
    ('1010', 'STOCK TRANSFER', 'ST', 100000),
    ('1011', 'RETURN INVOICE', 'RI', 100000),
    ('1012', 'INVENTORY COUNT', 'IC', 100000),
    ('1013', 'STOCK CHECK', 'SC', 100000),
    ('1014', 'PURCHASE ORDER', 'PO', 100000),
    ('1015', 'PURCHASE BOOK', 'PB', 100000),
    ('1016', 'SUPPLIER ADJUSTMENT', 'SA', 100000),
    ('1017', 'PURCHASE BOOK POST BATCH', 'PBB', 100000),
    ('1018', 'CHECK VOUCHER', 'CV', 100000),
    ('1019', 'CASH DISBURSEMENT', 'CD', 100000),
    ('1020', 'DEPOSIT', 'DP', 100000);
GO

INSERT INTO SETUP (NAME, MODULE, LABEL, DESCRIPTION, VISIBLE, GROUP_NAME, TEXT_VALUE) VALUES
    ('AUTO_UPDATE', '', 'AUTO UPDATE', 'AUTO UPDATE', 1, 'AUTO_UPDATE', 'FALSE'),
    ('CUSTOMER_BLOCK_INVOICE_COUNT', 'INVOICE', 'UNPAID INV CNT', 'UNPAID INV CNT', 1, 'CUSTOMER_BLOCK_INVOICE_COUNT', '3'),
    ('NEGATIVE_INVENTORY', 'INVT', 'Allow Negative Inventory', 'Allow Negative Inventory', 1, 'NEGATIVE_INVENTORY', 'FALSE'),
    ('DELIVERY_DATE', 'LS', 'NEXT DAY', 'Next day delivery', 1, 'DELIVERY_DATE', 'FALSE');
GO

INSERT INTO STOCKTYPE (IDNO, TEXT) VALUES (1, 'GOOD'), (2, 'BAD');
INSERT INTO PARAMETER_TYPE (ID, TYPE) VALUES
    (1, 'TYPE_STRING'),
    (2, 'TYPE_NUMBER'),
    (3, 'TYPE_DATE'),
    (4, 'TYPE_SPCODE'),
    (5, 'TYPE_PCODE'),
    (6, 'TYPE_AGENT');
INSERT INTO TERMS (CODE, DESCRIPTION, DAYS, CREATED_BY) VALUES ('COD', 'CASH ON DELIVERY', 0, 'ADMIN');
GO

INSERT INTO VIEW_MODULE (VIEW_MODULE_ID, NAME, SEARCH_QUERY, DETAIL_QUERY, KEY_COLUMN) VALUES
    ('REMIT001', 'Remittance', 'REMIT001_SEARCH', 'REMIT001_DETAIL', 'RRNO'),
    ('INV_ADJ_1', 'Credit Memo', 'INV_ADJ_1_SEARCH', 'INV_ADJ_1_DETAIL', 'INVADJNO'),
    ('INV_ADJ_2', 'Debit Memo', 'INV_ADJ_2_SEARCH', 'INV_ADJ_2_DETAIL', 'INVADJNO'),
    ('LS001', 'Loading Summary', 'LS001_SEARCH', 'LS001_DETAIL', 'LSNO'),
    ('ACCT001', 'Cash Disbursement', 'ACCT001_SEARCH', 'ACCT001_DETAIL', 'REFERENCE'),
    ('CASH001', 'Deposit', 'CASH001_SEARCH', 'CASH001_DETAIL', 'REFERENCE'),
    ('CASH002', 'Checks', 'CASH002_SEARCH', 'CASH002_DETAIL', 'CHECKNO'),
    ('SCH001', 'Stock Check', 'SCH001_SEARCH', 'SCH001_DETAIL', 'REFERENCE');
INSERT INTO VIEW_MODULE_QUERY (VIEW_MODULE_QUERY_ID, VIEW_MODULE_ID, NAME, DESCRIPT, QUERY_TYPE, QUERY_NAME, SORT_ORDER) VALUES
    ('REMIT001-1', 'REMIT001', 'Unposted', 'Remittances not yet posted', 'SP', 'REMIT001_LIST', 1),
    ('REMIT001-2', 'REMIT001', 'Posted', 'Posted remittances', 'SP', 'REMIT001_LIST_POSTED', 2),
    ('INV_ADJ_1-1', 'INV_ADJ_1', 'Unposted', 'Credit memos not yet posted', 'SP', 'INV_ADJ_1_LIST', 1),
    ('INV_ADJ_1-2', 'INV_ADJ_1', 'Posted', 'Posted credit memos', 'SP', 'INV_ADJ_1_LIST_POSTED', 2),
    ('INV_ADJ_2-1', 'INV_ADJ_2', 'Unposted', 'Debit memos not yet posted', 'SP', 'INV_ADJ_2_LIST', 1),
    ('INV_ADJ_2-2', 'INV_ADJ_2', 'Posted', 'Posted debit memos', 'SP', 'INV_ADJ_2_LIST_POSTED', 2),
    ('LS001-1', 'LS001', 'Unposted', 'Loading summaries not yet posted', 'SP', 'LS001_LIST', 1),
    ('LS001-2', 'LS001', 'Posted', 'Posted loading summaries', 'SP', 'LS001_LIST_POSTED', 2),
    ('ACCT001-1', 'ACCT001', 'Open', 'Disbursements not yet released', 'SP', 'ACCT001_LIST', 1),
    ('ACCT001-2', 'ACCT001', 'Released', 'Released disbursements', 'SP', 'ACCT001_LIST_RELEASED', 2),
    ('CASH001-1', 'CASH001', 'Unposted', 'Deposits not yet posted', 'SP', 'CASH001_LIST', 1),
    ('CASH001-2', 'CASH001', 'Posted', 'Posted deposits', 'SP', 'CASH001_LIST_POSTED', 2),
    ('CASH002-1', 'CASH002', 'On hand', 'Checks received and not yet deposited', 'SP', 'CASH002_LIST', 1),
    ('CASH002-2', 'CASH002', 'Deposited', 'Checks already deposited', 'SP', 'CASH002_LIST_DEPOSITED', 2),
    ('SCH001-1', 'SCH001', 'Stock checks', 'All stock checks', 'SP', 'SCH001_LIST', 1);
GO

-- Report definitions for the codes that frmReportViewer.setCode gets (frmMain.2, .4, .5). REPORT_FILE_NAME is the
-- template in CR_Template without ".rpt"; the parameters are asked in the order of their rows.
INSERT INTO REPORTS (CODE, REPORT_LABEL, REPORT_FILE_NAME, DESCRIPTION, SYSTEM_REQUIRED) VALUES
    ('CNC001', 'Collection Projection Summary', 'COLLECTION_PROJECTION_SUMMARY', 'Invoices falling due in a date range', 1),
    ('CNC002', 'Collection Projection Per Agent', 'COLLECTION_PROJECTION_AGENT', 'Invoices falling due in a date range, for one agent', 1),
    ('CNC003', 'Sales vs Collection', 'SALES_VS_COLLECTION', 'Sales against collections in a date range', 1),
    ('CNC004', 'Daily Blocking Activity', 'DAILY_BLOCKING_ACTIVITY', 'Customers blocked and unblocked on a day', 1),
    ('WAB003', 'System Inventory', 'SYSTEM_INVENTORY', 'Stock on hand of a supplier''s products', 1),
    ('WAB004', 'Packaging Summary', 'PACKAGING_SUMMARY', 'Cases and pieces loaded in a date range', 1),
    ('PUR001', 'Product Barcode', 'PRODUCT_BARCODE', 'Barcodes of a supplier''s products', 1),
    ('PUR002', 'Product Barcode & Price', 'PRODUCT_BARCODE_PRICE', 'Barcodes and prices of a supplier''s products', 1),
    ('ACC001', 'DM Summary', 'DM_SUMMARY', 'Debit memos in a date range', 1),
    ('ACC002', 'Purchase Invoice', 'PURCHASE_INVOICE', 'Purchase invoices of a supplier in a date range', 1),
    ('ACC003', 'Cash Disbursement Summary', 'CASH_DISBURSEMENT_SUMMARY', 'Disbursements in a date range', 1),
    ('ACC004', 'Cash Disbursement Detail', 'CASH_DISBURSEMENT_DETAIL', 'Disbursements in a date range, with their lines', 1),
    ('ACC005', 'Check Summary', 'CHECK_SUMMARY', 'Checks issued in a date range', 1),
    ('ACC007', 'Supplier SOA', 'SUPPLIER_SOA', 'Statement of account of a supplier', 1),
    ('ACC008', 'Supplier Account Aging Summary', 'SUPPLIER_AGING_SUMMARY', 'Payables of all suppliers by age', 1),
    ('ACC009', 'Supplier Account Aging', 'SUPPLIER_AGING', 'Payables of a supplier by age', 1),
    ('CAS002', 'Daily Deposit Summary', 'DAILY_DEPOSIT_SUMMARY', 'Deposits of a day', 1),
    ('CAS003', 'Deposit Summary', 'DEPOSIT_SUMMARY', 'Deposits in a date range', 1);
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 3, 'DATE1', 'Date from', '' FROM REPORTS
    WHERE CODE IN ('CNC001', 'CNC002', 'CNC003', 'WAB004', 'ACC001', 'ACC002', 'ACC003', 'ACC004', 'ACC005', 'CAS003');
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 3, 'DATE1', 'Date', '' FROM REPORTS WHERE CODE IN ('CNC004', 'CAS002');
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 3, 'DATE1', 'As of', '' FROM REPORTS WHERE CODE IN ('ACC007', 'ACC008', 'ACC009');
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 3, 'DATE2', 'Date to', '' FROM REPORTS
    WHERE CODE IN ('CNC001', 'CNC002', 'CNC003', 'WAB004', 'ACC001', 'ACC002', 'ACC003', 'ACC004', 'ACC005', 'CAS003');
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 6, 'SMCODE', 'Agent', '' FROM REPORTS WHERE CODE = 'CNC002';
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 4, 'SPCODE', 'Supplier', '' FROM REPORTS WHERE CODE IN ('WAB003', 'PUR001', 'PUR002', 'ACC002', 'ACC007', 'ACC009');
INSERT INTO REPORT_PARAMETER (REPORT_ID, REPORT_CODE, PARAMETER_TYPE_ID, PARAMETER_NAME, PARAMETER_LABEL, DEFAULT_VALUE)
    SELECT ID, CODE, 1, 'BANK_CODE', 'Bank', '' FROM REPORTS WHERE CODE IN ('ACC003', 'ACC004', 'ACC005');
-- Warehouse personnel types (the pickers, checkers and auditor of a sales order).
INSERT INTO WAREHOUSE_PERSONNEL_TYPE (ID, NAME) VALUES ('PICKER', 'Picker'), ('CHECKER', 'Checker'), ('AUDITOR', 'Auditor');
GO
