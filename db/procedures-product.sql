-- Procedures of the product screen, its password, barcodes and product transfer.
-- Stock on hand is the sum of STOCKLEDGER.QTY per PCODE, by STOCK_TYPE 'GOOD' / 'BAD'.

CREATE PROCEDURE product_add @spcode varchar(20), @spname varchar(150), @pcode varchar(20), @pname varchar(150),
    @unit_use varchar(20), @cost_use float = 0, @qtycase float = 0, @m_fl varchar(20), @cost_fl float = 0,
    @qtyloose float = 0, @m_ls varchar(20), @cost_ls float = 0,
    @sm1 float = 0, @scheme1 float = 0, @lsch1 float = 0, @sm2 float = 0, @scheme2 float = 0, @lsch2 float = 0,
    @sm3 float = 0, @scheme3 float = 0, @lsch3 float = 0, @sm4 float = 0, @scheme4 float = 0, @lsch4 float = 0,
    @ccode varchar(20) = '', @bcode varchar(20) = '', @case float = 0, @pcs float = 0, @balance float = 0,
    @bocase float = 0, @bopcs float = 0, @bobalance float = 0, @lockna char(1) = '0',
    @UserID varchar(20) = '', @UserName varchar(100) = '', @BARCODE varchar(50) = '', @SUPPLIER_PCODE varchar(50) = '',
    @SUPPLIER_PNAME varchar(150) = '', @BUFFER_CASE float = 0, @BARCODE_PCS varchar(50) = ''
AS
BEGIN
    INSERT INTO PRODUCT (PCODE, PNAME, SPCODE, SPNAME, UNIT_USE, COST_USE, QTYCASE, M_FL, COST_FL, QTYLOOSE, M_LS, COST_LS,
        SM1, SCHEME1, LSCH1, SM2, SCHEME2, LSCH2, SM3, SCHEME3, LSCH3, SM4, SCHEME4, LSCH4, CCODE, BCODE,
        [CASE], PCS, BALANCE, BOCASE, BOPCS, BOBALANCE, LOCKNA, CreateUserID, CreateUserName, CreateDate,
        BARCODE, BARCODE_PCS, SUPPLIER_PCODE, SUPPLIER_PNAME, BUFFER_CASE)
    VALUES (@pcode, @pname, @spcode, @spname, @unit_use, @cost_use, @qtycase, @m_fl, @cost_fl, @qtyloose, @m_ls, @cost_ls,
        @sm1, @scheme1, @lsch1, @sm2, @scheme2, @lsch2, @sm3, @scheme3, @lsch3, @sm4, @scheme4, @lsch4, @ccode, @bcode,
        @case, @pcs, @balance, @bocase, @bopcs, @bobalance, @lockna, @UserID, @UserName, GETDATE(),
        @BARCODE, @BARCODE_PCS, @SUPPLIER_PCODE, @SUPPLIER_PNAME, @BUFFER_CASE);
END
GO

CREATE PROCEDURE product_update @spcode varchar(20), @spname varchar(150), @pcode varchar(20), @pname varchar(150),
    @unit_use varchar(20), @cost_use float = 0, @qtycase float = 0, @m_fl varchar(20), @cost_fl float = 0,
    @qtyloose float = 0, @m_ls varchar(20), @cost_ls float = 0,
    @sm1 float = 0, @scheme1 float = 0, @lsch1 float = 0, @sm2 float = 0, @scheme2 float = 0, @lsch2 float = 0,
    @sm3 float = 0, @scheme3 float = 0, @lsch3 float = 0, @sm4 float = 0, @scheme4 float = 0, @lsch4 float = 0,
    @ccode varchar(20) = '', @bcode varchar(20) = '', @lockna char(1) = '0',
    @UserID varchar(20) = '', @UserName varchar(100) = '', @BARCODE varchar(50) = '', @SUPPLIER_PCODE varchar(50) = '',
    @SUPPLIER_PNAME varchar(150) = '', @BUFFER_CASE float = 0, @BARCODE_PCS varchar(50) = ''
AS
BEGIN
    UPDATE PRODUCT SET PNAME = @pname, SPCODE = @spcode, SPNAME = @spname, UNIT_USE = @unit_use, COST_USE = @cost_use,
        QTYCASE = @qtycase, M_FL = @m_fl, COST_FL = @cost_fl, QTYLOOSE = @qtyloose, M_LS = @m_ls, COST_LS = @cost_ls,
        SM1 = @sm1, SCHEME1 = @scheme1, LSCH1 = @lsch1, SM2 = @sm2, SCHEME2 = @scheme2, LSCH2 = @lsch2,
        SM3 = @sm3, SCHEME3 = @scheme3, LSCH3 = @lsch3, SM4 = @sm4, SCHEME4 = @scheme4, LSCH4 = @lsch4,
        CCODE = @ccode, BCODE = @bcode, LOCKNA = @lockna, UpdateUserID = @UserID, UpdateUserName = @UserName,
        UpdateDate = GETDATE(), BARCODE = @BARCODE, BARCODE_PCS = @BARCODE_PCS, SUPPLIER_PCODE = @SUPPLIER_PCODE,
        SUPPLIER_PNAME = @SUPPLIER_PNAME, BUFFER_CASE = @BUFFER_CASE
    WHERE PCODE = @pcode;
END
GO

CREATE PROCEDURE PRODUCT_SELECT_ITEM @ID int = 1, @PCODE varchar(20)
AS
BEGIN
    SELECT P.SPCODE, P.SPNAME, P.PCODE, P.PNAME, P.BCODE, P.CCODE, P.UNIT_USE, P.COST_USE, P.M_FL, P.QTYCASE, P.COST_FL,
        P.M_LS, P.QTYLOOSE, P.COST_LS, P.SM1, P.SCHEME1, P.LSCH1, P.SM2, P.SCHEME2, P.LSCH2,
        P.SM3, P.SCHEME3, P.LSCH3, P.SM4, P.SCHEME4, P.LSCH4, ISNULL(P.LOCKNA, '0') AS LOCKNA,
        ISNULL(P.CreateUserID, '') AS CreateUserID, ISNULL(P.CreateUserName, '') AS CreateUserName,
        ISNULL(CONVERT(varchar(19), P.CreateDate, 120), '') AS CreateDate, ISNULL(P.UpdateUserID, '') AS UpdateUserID,
        ISNULL(P.UpdateUserName, '') AS UpdateUserName, ISNULL(CONVERT(varchar(19), P.UpdateDate, 120), '') AS UpdateDate,
        ISNULL(P.BARCODE, '') AS BARCODE, ISNULL(P.BARCODE_PCS, '') AS BARCODE_PCS,
        ISNULL(P.SUPPLIER_PCODE, '') AS SUPPLIER_PCODE, ISNULL(P.SUPPLIER_PNAME, '') AS SUPPLIER_PNAME,
        ISNULL(P.BUFFER_CASE, 0) AS BUFFER_CASE,
        (SELECT ISNULL(SUM(L.QTY), 0) FROM STOCKLEDGER L WHERE L.PCODE = P.PCODE AND L.STOCK_TYPE = 'GOOD') AS [GOOD STOCK],
        (SELECT ISNULL(SUM(L.QTY), 0) FROM STOCKLEDGER L WHERE L.PCODE = P.PCODE AND L.STOCK_TYPE = 'BAD') AS [BAD STOCK]
    FROM PRODUCT P
    WHERE P.PCODE = @PCODE;
END
GO

CREATE PROCEDURE PRODUCT_LIST
AS
BEGIN
    SELECT PCODE, PNAME, SPCODE, SPNAME, UNIT_USE, COST_FL, COST_LS, SCHEME1, LSCH1, BARCODE, BARCODE_PCS, LOCKNA
    FROM PRODUCT
    ORDER BY PCODE;
END
GO

CREATE PROCEDURE PRODUCT_SELECT @PCODE varchar(20)
AS
BEGIN
    SELECT P.PCODE, P.PNAME, P.SPCODE, P.SPNAME, P.BARCODE, P.BARCODE_PCS,
        (SELECT ISNULL(SUM(L.QTY), 0) FROM STOCKLEDGER L WHERE L.PCODE = P.PCODE AND L.STOCK_TYPE = 'GOOD') AS [GOOD STOCK],
        (SELECT ISNULL(SUM(L.QTY), 0) FROM STOCKLEDGER L WHERE L.PCODE = P.PCODE AND L.STOCK_TYPE = 'BAD') AS [BAD STOCK]
    FROM PRODUCT P
    WHERE P.PCODE = @PCODE;
END
GO

CREATE PROCEDURE PRODUCT_SELECT_BARCODE @BARCODE varchar(50)
AS
BEGIN
    SELECT PCODE, BARCODE, BARCODE_PCS
    FROM PRODUCT
    WHERE @BARCODE <> '' AND (BARCODE = @BARCODE OR BARCODE_PCS = @BARCODE)
    ORDER BY PCODE;
END
GO

CREATE PROCEDURE PRODUCT_UPDATE_BARCODE @PCODE varchar(20), @BARCODE varchar(50) = '', @BARCODE_PCS varchar(50) = '',
    @USERID varchar(20) = '', @USERNAME varchar(100) = ''
AS
BEGIN
    UPDATE PRODUCT SET BARCODE = @BARCODE, BARCODE_PCS = @BARCODE_PCS,
        UpdateUserID = @USERID, UpdateUserName = @USERNAME, UpdateDate = GETDATE()
    WHERE PCODE = @PCODE;
END
GO

-- The product password is the SETUP row PRODUCT_PASSWORD.
CREATE PROCEDURE PRODUCT_PASSWORD_SELECT
AS
BEGIN
    SELECT ISNULL(TEXT_VALUE, '') AS PASSWORD FROM SETUP WHERE NAME = 'PRODUCT_PASSWORD';
END
GO

CREATE PROCEDURE PRODUCT_PASSWORD_UPDATE @PASSWORD varchar(255) = ''
AS
BEGIN
    INSERT INTO SETUP (NAME, MODULE, LABEL, DESCRIPTION, VISIBLE, GROUP_NAME, TEXT_VALUE)
    SELECT 'PRODUCT_PASSWORD', 'PRODUCT', 'Product Password', 'Product Password', 0, 'PRODUCT_PASSWORD', ''
    WHERE NOT EXISTS (SELECT 1 FROM SETUP WHERE NAME = 'PRODUCT_PASSWORD');
    UPDATE SETUP SET TEXT_VALUE = @PASSWORD WHERE NAME = 'PRODUCT_PASSWORD';
END
GO

-- @id: 1 all products, 2 active (LOCKNA '1'), 3 in-active, 4 one supplier (@SPcode).
-- No table ties a product to a company, so @CompanyID selects nothing.
CREATE PROCEDURE GetProductToExport @id int = 1, @SPcode varchar(20) = '', @CompanyID varchar(20) = ''
AS
BEGIN
    SELECT ISNULL(SPCODE, '') AS spcode, ISNULL(SPNAME, '') AS spname, PCODE AS pcode, ISNULL(PNAME, '') AS pname,
        ISNULL(UNIT_USE, '') AS unit_use, ISNULL(COST_USE, 0) AS cost_use, ISNULL(QTYCASE, 0) AS qtycase,
        ISNULL(M_FL, '') AS m_fl, ISNULL(COST_FL, 0) AS cost_fl, ISNULL(QTYLOOSE, 0) AS qtyloose,
        ISNULL(M_LS, '') AS m_ls, ISNULL(COST_LS, 0) AS cost_ls,
        ISNULL(SM1, 0) AS sm1, ISNULL(SCHEME1, 0) AS scheme1, ISNULL(LSCH1, 0) AS lsch1,
        ISNULL(SM2, 0) AS sm2, ISNULL(SCHEME2, 0) AS scheme2, ISNULL(LSCH2, 0) AS lsch2,
        ISNULL(SM3, 0) AS sm3, ISNULL(SCHEME3, 0) AS scheme3, ISNULL(LSCH3, 0) AS lsch3,
        ISNULL(SM4, 0) AS sm4, ISNULL(SCHEME4, 0) AS scheme4, ISNULL(LSCH4, 0) AS lsch4,
        ISNULL(CCODE, '') AS ccode, ISNULL(BCODE, '') AS bcode, ISNULL(LOCKNA, '0') AS lockna,
        ISNULL(BARCODE, '') AS barcode, ISNULL(BARCODE_PCS, '') AS barcode_pcs,
        ISNULL(SUPPLIER_PCODE, '') AS supplier_pcode, ISNULL(SUPPLIER_PNAME, '') AS supplier_pname,
        ISNULL(BUFFER_CASE, 0) AS buffer_case
    FROM PRODUCT
    WHERE @id = 1 OR (@id = 2 AND LOCKNA = '1') OR (@id = 3 AND ISNULL(LOCKNA, '0') <> '1')
        OR (@id = 4 AND SPCODE = @SPcode)
    ORDER BY PCODE;
END
GO

