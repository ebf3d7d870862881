-- Orders and invoices (SI_HEAD, SI_ITEM). An order is entered and updated on the Order screen and
-- becomes an invoice when the Invoice screen posts it (POSTED = '1'). When its customer fails the
-- credit check there, an approval is requested (REQUEST_FOR_INVOICE = '1', APPROVAL_STATUS
-- 'PENDING') and granted or refused ('APPROVED' / 'DISAPPROVED') on the approval lists.

CREATE PROCEDURE si_headadd @invoice varchar(30), @smcode varchar(20), @invdate datetime, @custcode varchar(20),
    @term varchar(20), @days int, @dc varchar(20), @ps float, @totcost decimal(18,2), @totsaleS decimal(18,2),
    @discsale decimal(18,2), @NETSALE decimal(18,2), @discount1 float, @discount2 float, @discount3 float,
    @remark1 varchar(255), @remark2 varchar(255), @remark3 varchar(255), @usedinvno varchar(30),
    @Cuserid varchar(20), @Cusername varchar(100), @CDATE datetime, @posted char(1), @Puserid varchar(20),
    @Pusername varchar(100), @Pdate datetime, @loaded char(1), @status varchar(20), @INVTSTATUS char(1),
    @PICKER1 varchar(20), @PICKER2 varchar(20), @PICKER3 varchar(20), @PICKER4 varchar(20), @PICKER5 varchar(20),
    @PICKER6 varchar(20), @PICKER7 varchar(20), @PICKER8 varchar(20), @PICKER9 varchar(20), @PICKER10 varchar(20),
    @CHECKER1 varchar(20), @CHECKER2 varchar(20), @CHECKER3 varchar(20), @CHECKER4 varchar(20), @CHECKER5 varchar(20),
    @CHECKER6 varchar(20), @CHECKER7 varchar(20), @CHECKER8 varchar(20), @CHECKER9 varchar(20), @CHECKER10 varchar(20),
    @AUDITOR1 varchar(20)
AS
BEGIN
    INSERT INTO SI_HEAD (INVOICE, SMCODE, INVDATE, CUSTCODE, TERM, DAYS, DC, PS, TOTCOST, TOTSALES, DISCSALE, NETSALE,
        DISCOUNT1, DISCOUNT2, DISCOUNT3, REMARK1, REMARK2, REMARK3, USEDINVNO, CUSERID, CUSERNAME, CDATE, POSTED,
        PUSERID, PUSERNAME, LOADED, STATUS, INVTSTATUS, PICKER1, PICKER2, PICKER3, PICKER4, PICKER5, PICKER6, PICKER7,
        PICKER8, PICKER9, PICKER10, CHECKER1, CHECKER2, CHECKER3, CHECKER4, CHECKER5, CHECKER6, CHECKER7, CHECKER8,
        CHECKER9, CHECKER10, AUDITOR1)
    VALUES (@invoice, @smcode, @invdate, @custcode, @term, @days, @dc, @ps, @totcost, @totsaleS, @discsale, @NETSALE,
        @discount1, @discount2, @discount3, @remark1, @remark2, @remark3, @usedinvno, @Cuserid, @Cusername, @CDATE, @posted,
        @Puserid, @Pusername, @loaded, @status, @INVTSTATUS, @PICKER1, @PICKER2, @PICKER3, @PICKER4, @PICKER5, @PICKER6,
        @PICKER7, @PICKER8, @PICKER9, @PICKER10, @CHECKER1, @CHECKER2, @CHECKER3, @CHECKER4, @CHECKER5, @CHECKER6,
        @CHECKER7, @CHECKER8, @CHECKER9, @CHECKER10, @AUDITOR1);
END
GO

CREATE PROCEDURE si_headupdate @invoice varchar(30), @smcode varchar(20), @invdate datetime, @custcode varchar(20),
    @term varchar(20), @days int, @dc varchar(20), @ps float, @totcost decimal(18,2), @totsaleS decimal(18,2),
    @discsale decimal(18,2), @NETSALE decimal(18,2), @discount1 float, @discount2 float, @discount3 float,
    @remark1 varchar(255), @remark2 varchar(255), @remark3 varchar(255), @usedinvno varchar(30), @posted char(1),
    @Puserid varchar(20), @Pusername varchar(100), @Pdate datetime, @loaded char(1), @status varchar(20),
    @PICKER1 varchar(20), @PICKER2 varchar(20), @PICKER3 varchar(20), @PICKER4 varchar(20), @PICKER5 varchar(20),
    @PICKER6 varchar(20), @PICKER7 varchar(20), @PICKER8 varchar(20), @PICKER9 varchar(20), @PICKER10 varchar(20),
    @CHECKER1 varchar(20), @CHECKER2 varchar(20), @CHECKER3 varchar(20), @CHECKER4 varchar(20), @CHECKER5 varchar(20),
    @CHECKER6 varchar(20), @CHECKER7 varchar(20), @CHECKER8 varchar(20), @CHECKER9 varchar(20), @CHECKER10 varchar(20),
    @AUDITOR1 varchar(20)
AS
BEGIN
    UPDATE SI_HEAD SET SMCODE = @smcode, INVDATE = @invdate, CUSTCODE = @custcode, TERM = @term, DAYS = @days, DC = @dc,
        PS = @ps, TOTCOST = @totcost, TOTSALES = @totsaleS, DISCSALE = @discsale, NETSALE = @NETSALE,
        DISCOUNT1 = @discount1, DISCOUNT2 = @discount2, DISCOUNT3 = @discount3, REMARK1 = @remark1, REMARK2 = @remark2,
        REMARK3 = @remark3, USEDINVNO = @usedinvno, POSTED = @posted, PUSERID = @Puserid, PUSERNAME = @Pusername,
        LOADED = @loaded, STATUS = @status, PICKER1 = @PICKER1, PICKER2 = @PICKER2, PICKER3 = @PICKER3, PICKER4 = @PICKER4,
        PICKER5 = @PICKER5, PICKER6 = @PICKER6, PICKER7 = @PICKER7, PICKER8 = @PICKER8, PICKER9 = @PICKER9,
        PICKER10 = @PICKER10, CHECKER1 = @CHECKER1, CHECKER2 = @CHECKER2, CHECKER3 = @CHECKER3, CHECKER4 = @CHECKER4,
        CHECKER5 = @CHECKER5, CHECKER6 = @CHECKER6, CHECKER7 = @CHECKER7, CHECKER8 = @CHECKER8, CHECKER9 = @CHECKER9,
        CHECKER10 = @CHECKER10, AUDITOR1 = @AUDITOR1
    WHERE INVOICE = @invoice;
END
GO

CREATE PROCEDURE si_itemadd @invoice varchar(30), @num bigint, @case float, @pcs float, @pcode varchar(20),
    @pname varchar(150), @baseunit varchar(20), @basecost float, @qtycase float, @m_fl varchar(20), @cost_fl float,
    @qtyloose float, @m_ls varchar(20), @cost_ls float, @scheme1 float, @lsch1 float, @scheme2 float, @lsch2 float,
    @scheme3 float, @lsch3 float, @scheme4 float, @lsch4 float, @ps_use float, @um_use varchar(20), @price_use float,
    @tot_PRICE decimal(18,2), @amt_disc decimal(18,2), @udisc1 float, @udisc2 float, @udisc3 float, @LOTNO varchar(50),
    @DATEEXPIRE datetime = NULL, @LOCATION varchar(20)
AS
BEGIN
    INSERT INTO SI_ITEM (INVOICE, NUM, [CASE], PCS, PCODE, PNAME, BASEUNIT, BASECOST, QTYCASE, M_FL, COST_FL, QTYLOOSE,
        M_LS, COST_LS, SCHEME1, LSCH1, SCHEME2, LSCH2, SCHEME3, LSCH3, SCHEME4, LSCH4, PS_USE, UM_USE, PRICE_USE,
        TOT_PRICE, AMT_DISC, UDISC1, UDISC2, UDISC3, LOTNO, DATEEXPIRE, LOCATION)
    VALUES (@invoice, @num, @case, @pcs, @pcode, @pname, @baseunit, @basecost, @qtycase, @m_fl, @cost_fl, @qtyloose,
        @m_ls, @cost_ls, @scheme1, @lsch1, @scheme2, @lsch2, @scheme3, @lsch3, @scheme4, @lsch4, @ps_use, @um_use,
        @price_use, @tot_PRICE, @amt_disc, @udisc1, @udisc2, @udisc3, @LOTNO, @DATEEXPIRE, @LOCATION);
END
GO

-- An order's header with its customer's and agent's names.
CREATE PROCEDURE si_headselect @invoice varchar(30)
AS
BEGIN
    SELECT H.*, ISNULL(C.CUSTNAME, '') AS CUSTNAME, ISNULL(A.CITY, '') AS CITY, ISNULL(A.PROVINCE, '') AS PROVINCE,
           ISNULL(C.ADDRESS1, '') AS ADDRESS1, ISNULL(C.ADDRESS2, '') AS ADDRESS2, ISNULL(G.SMNAME, '') AS SMNAME
    FROM SI_HEAD H LEFT JOIN CUSTOMER C ON C.CUSTCODE = H.CUSTCODE
    LEFT JOIN AREACODE A ON A.AREACODE = C.AREACODE LEFT JOIN AGENT G ON G.SMCODE = H.SMCODE
    WHERE H.INVOICE = @invoice;
END
GO

-- An order's lines, in the order grid's columns (the barcode reader finds PCODE, PNAME, CASE, PCS).
CREATE PROCEDURE si_itemselect @invoice varchar(30)
AS
BEGIN
    SELECT PCODE, PNAME, [CASE], PCS, PS_USE, UM_USE, PRICE_USE, TOT_PRICE, UDISC1, UDISC2, UDISC3, AMT_DISC, LOTNO,
           DATEEXPIRE, BASEUNIT, BASECOST, QTYCASE, M_FL, COST_FL, QTYLOOSE, M_LS, COST_LS, SCHEME1, SCHEME2, SCHEME3,
           SCHEME4, LSCH1, LSCH2, LSCH3, LSCH4, LOCATION
    FROM SI_ITEM WHERE INVOICE = @invoice ORDER BY NUM;
END
GO

-- A product as an order line takes it (ProductInvoiceDao.getSIProduct).
CREATE PROCEDURE selectsiproduct @pcode varchar(20)
AS
BEGIN
    SELECT PCODE, PNAME, UNIT_USE AS BASEUNIT, COST_USE AS BASECOST, QTYCASE, M_FL, COST_FL, QTYLOOSE, M_LS, COST_LS,
           SCHEME1, SCHEME2, SCHEME3, SCHEME4, LSCH1, LSCH2, LSCH3, LSCH4
    FROM PRODUCT WHERE PCODE = @pcode;
END
GO

-- A customer as an order takes it: names and the customer's agent, terms, discounts and price scheme.
CREATE PROCEDURE si_customer @custcode varchar(20)
AS
BEGIN
    SELECT C.CUSTCODE, C.CUSTNAME, ISNULL(A.CITY, '') AS CITY, ISNULL(A.PROVINCE, '') AS PROVINCE,
           ISNULL(C.ADDRESS1, '') AS ADDRESS1, ISNULL(C.ADDRESS2, '') AS ADDRESS2, ISNULL(C.SMCODE, '') AS SMCODE,
           ISNULL(G.SMNAME, '') AS SMNAME, ISNULL(C.TERMS, '') AS TERMS, ISNULL(C.DISC1, 0) AS DISC1,
           ISNULL(C.DISC2, 0) AS DISC2, ISNULL(C.DISC3, 0) AS DISC3, ISNULL(C.PS, 0) AS PS
    FROM CUSTOMER C LEFT JOIN AREACODE A ON A.AREACODE = C.AREACODE LEFT JOIN AGENT G ON G.SMCODE = C.SMCODE
    WHERE C.CUSTCODE = @custcode;
END
GO

CREATE PROCEDURE si_agent @smcode varchar(20)
AS
BEGIN
    SELECT SMCODE, SMNAME FROM AGENT WHERE SMCODE = @smcode;
END
GO

CREATE PROCEDURE si_location
AS
BEGIN
    SELECT CODE, DESCRIPTION FROM LOCATION ORDER BY CODE;
END
GO

-- Approval (OrderDao). A disapproved order can be corrected and requested again.
CREATE PROCEDURE ORDER_REQUEST_FOR_APPROVAL @INVOICE varchar(30), @USERID varchar(20)
AS
BEGIN
    UPDATE SI_HEAD SET REQUEST_FOR_INVOICE = '1', REQUEST_BY = @USERID, REQUEST_DATE = GETDATE(),
        APPROVAL_STATUS = 'PENDING', APPROVED_BY = NULL, APPROVED_DATE = NULL
    WHERE INVOICE = @INVOICE AND POSTED = '0';
END
GO

CREATE PROCEDURE ORDER_APPROVED_FOR_INVOICE @INVOICE varchar(30), @USERID varchar(20)
AS
BEGIN
    UPDATE SI_HEAD SET APPROVAL_STATUS = 'APPROVED', APPROVED_BY = @USERID, APPROVED_DATE = GETDATE()
    WHERE INVOICE = @INVOICE AND POSTED = '0' AND REQUEST_FOR_INVOICE = '1';
END
GO

CREATE PROCEDURE ORDER_DISAPPROVED_FOR_INVOICE @INVOICE varchar(30), @USERID varchar(20)
AS
BEGIN
    UPDATE SI_HEAD SET APPROVAL_STATUS = 'DISAPPROVED', APPROVED_BY = @USERID, APPROVED_DATE = GETDATE(),
        REQUEST_FOR_INVOICE = '0'
    WHERE INVOICE = @INVOICE AND POSTED = '0' AND REQUEST_FOR_INVOICE = '1';
END
GO

-- Unposted orders by approval status; @MODE is PENDING, APPROVED or DISAPPROVED, with or without the
-- CNC_ prefix of the credit and collection lists, which also show the customer's credit columns.
CREATE PROCEDURE si_orderlist @MODE varchar(20)
AS
BEGIN
    SELECT H.INVOICE, H.INVDATE, H.CUSTCODE, ISNULL(C.CUSTNAME, '') AS CUSTNAME, H.SMCODE, H.TERM, H.NETSALE,
           H.APPROVAL_STATUS, H.REQUEST_BY, H.REQUEST_DATE, H.APPROVED_BY, H.APPROVED_DATE,
           ISNULL(C.CREDITLINE, 0) AS CREDITLINE,
           (SELECT ISNULL(SUM(M.BALANCE), 0) FROM ACC_MASTER_INVOICE M WHERE M.CUSTCODE = H.CUSTCODE) AS BALANCE,
           (SELECT COUNT(*) FROM ACC_MASTER_INVOICE M WHERE M.CUSTCODE = H.CUSTCODE AND M.BALANCE > 0) AS UNPAID
    FROM SI_HEAD H LEFT JOIN CUSTOMER C ON C.CUSTCODE = H.CUSTCODE
    WHERE H.POSTED = '0' AND H.APPROVAL_STATUS = REPLACE(@MODE, 'CNC_', '')
    ORDER BY H.REQUEST_DATE;
END
GO

-- Invoicing posts the order and takes its lines out of the good stock at their location, counted
-- in cases as the warehouse counts them ([CASE] + PCS / QTYLOOSE): a SALES ORDER ledger row per
-- line and PRODUCT.BALANCE down; INVTSTATUS '1' says its goods went out.
CREATE PROCEDURE si_invoice @INVOICE varchar(30), @USERID varchar(20), @USERNAME varchar(100)
AS
BEGIN
    INSERT INTO STOCKLEDGER (PCODE, TRANSDATE, MODULE, REFERENCE, STOCK_TYPE, LOCATION, QTY, USERID)
    SELECT I.PCODE, H.INVDATE, 'SALES ORDER', H.INVOICE, 'GOOD', I.LOCATION,
           -(ISNULL(I.[CASE], 0) + ISNULL(I.PCS, 0) / (CASE WHEN I.QTYLOOSE > 0 THEN I.QTYLOOSE ELSE 1 END)), @USERID
    FROM SI_ITEM I JOIN SI_HEAD H ON H.INVOICE = I.INVOICE
    WHERE H.INVOICE = @INVOICE AND H.POSTED = '0';
    UPDATE PRODUCT SET BALANCE = ISNULL(BALANCE, 0) - ISNULL((SELECT SUM(ISNULL(I.[CASE], 0) + ISNULL(I.PCS, 0) /
            (CASE WHEN I.QTYLOOSE > 0 THEN I.QTYLOOSE ELSE 1 END)) FROM SI_ITEM I WHERE I.INVOICE = @INVOICE AND I.PCODE = PRODUCT.PCODE), 0)
    WHERE PCODE IN (SELECT I.PCODE FROM SI_ITEM I JOIN SI_HEAD H ON H.INVOICE = I.INVOICE
                    WHERE H.INVOICE = @INVOICE AND H.POSTED = '0');
    UPDATE SI_HEAD SET POSTED = '1', INVTSTATUS = '1', PUSERID = @USERID, PUSERNAME = @USERNAME, PDATE = GETDATE()
    WHERE INVOICE = @INVOICE AND POSTED = '0';
END
GO

-- Orders not yet invoiced (frmPending).
CREATE PROCEDURE si_pendinglist
AS
BEGIN
    SELECT H.INVOICE, H.INVDATE, H.CUSTCODE, ISNULL(C.CUSTNAME, '') AS CUSTNAME, H.SMCODE, H.NETSALE,
           ISNULL(H.APPROVAL_STATUS, '') AS APPROVAL_STATUS, H.CUSERNAME
    FROM SI_HEAD H LEFT JOIN CUSTOMER C ON C.CUSTCODE = H.CUSTCODE
    WHERE H.POSTED = '0' AND ISNULL(H.STATUS, '') <> 'CANCELLED'
    ORDER BY H.INVOICE;
END
GO

-- Invoices of an invoice date range (frmInvSummary).
CREATE PROCEDURE si_summary @date1 datetime, @date2 datetime
AS
BEGIN
    SELECT H.INVOICE, H.INVDATE, H.CUSTCODE, ISNULL(C.CUSTNAME, '') AS CUSTNAME, H.SMCODE, H.TOTSALES, H.DISCSALE,
           H.NETSALE
    FROM SI_HEAD H LEFT JOIN CUSTOMER C ON C.CUSTCODE = H.CUSTCODE
    WHERE H.POSTED = '1' AND ISNULL(H.STATUS, '') <> 'CANCELLED' AND H.INVDATE >= @date1 AND H.INVDATE < DATEADD(day, 1, @date2)
    ORDER BY H.INVDATE, H.INVOICE;
END
GO

-- Manual update (frmManualInvoice): cancels an invoice and clears its receivable; an invoice whose
-- goods went out (INVTSTATUS '1') puts its lines back in stock with SALES ORDER rows of the
-- opposite sign. The row tells the screen how it went: id 'ERROR' with the reason in TEXTID, else
-- the invoice.
CREATE PROCEDURE ManulAdjustment_CancelInvoice @ID int = 1, @Invoice varchar(30)
AS
BEGIN
    SELECT CASE WHEN NOT EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice) THEN 'ERROR'
                WHEN EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice AND STATUS = 'CANCELLED') THEN 'ERROR'
                ELSE @Invoice END AS id,
           CASE WHEN NOT EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice) THEN 'Invoice not found'
                WHEN EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice AND STATUS = 'CANCELLED') THEN 'Invoice already cancelled'
                ELSE 'Invoice cancelled' END AS TEXTID;
    UPDATE ACC_MASTER_INVOICE SET BALANCE = 0
    WHERE INVOICE = @Invoice AND EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice AND ISNULL(STATUS, '') <> 'CANCELLED');
    UPDATE PRODUCT SET BALANCE = ISNULL(BALANCE, 0) - ISNULL((SELECT SUM(L.QTY) FROM STOCKLEDGER L
            WHERE L.PCODE = PRODUCT.PCODE AND L.MODULE = 'SALES ORDER' AND L.REFERENCE = @Invoice), 0)
    WHERE PCODE IN (SELECT L.PCODE FROM STOCKLEDGER L WHERE L.MODULE = 'SALES ORDER' AND L.REFERENCE = @Invoice)
      AND EXISTS (SELECT 1 FROM SI_HEAD WHERE INVOICE = @Invoice AND INVTSTATUS = '1' AND ISNULL(STATUS, '') <> 'CANCELLED');
    INSERT INTO STOCKLEDGER (PCODE, TRANSDATE, MODULE, REFERENCE, STOCK_TYPE, LOCATION, QTY)
    SELECT L.PCODE, GETDATE(), L.MODULE, L.REFERENCE, L.STOCK_TYPE, L.LOCATION, -L.QTY
    FROM STOCKLEDGER L JOIN SI_HEAD H ON H.INVOICE = L.REFERENCE
    WHERE L.MODULE = 'SALES ORDER' AND L.REFERENCE = @Invoice AND H.INVTSTATUS = '1' AND ISNULL(H.STATUS, '') <> 'CANCELLED';
    UPDATE SI_HEAD SET INVTSTATUS = '0' WHERE INVOICE = @Invoice AND INVTSTATUS = '1' AND ISNULL(STATUS, '') <> 'CANCELLED';
    UPDATE SI_HEAD SET STATUS = 'CANCELLED' WHERE INVOICE = @Invoice;
END
GO
