Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim TreeNode256 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remittance", 5, 5)
        Dim TreeNode257 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deposit", 5, 5)
        Dim TreeNode258 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Checks", 5, 5)
        Dim TreeNode259 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode256, TreeNode257, TreeNode258})
        Dim TreeNode260 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Type", 5, 5)
        Dim TreeNode261 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustments", 5, 5, New System.Windows.Forms.TreeNode() {TreeNode260})
        Dim TreeNode262 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mode of Payment", 5, 5)
        Dim TreeNode263 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank", 5, 5)
        Dim TreeNode264 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode261, TreeNode262, TreeNode263})
        Dim TreeNode265 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Remittance Summary", 5, 5)
        Dim TreeNode266 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Invoice", 5, 5)
        Dim TreeNode267 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Tracker", 5, 5)
        Dim TreeNode268 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Browse Invoice", 5, 5)
        Dim TreeNode269 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode265, TreeNode266, TreeNode267, TreeNode268})
        Dim TreeNode270 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Collection Projection Per Agent", 5, 5)
        Dim TreeNode271 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales vs Collection", 5, 5)
        Dim TreeNode272 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deposit Summary", 5, 5)
        Dim TreeNode273 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Deposit Summary", 5, 5)
        Dim TreeNode274 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Checks On Hand", 5, 5)
        Dim TreeNode275 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deposited Checks", 5, 5)
        Dim TreeNode276 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode270, TreeNode271, TreeNode272, TreeNode273, TreeNode274, TreeNode275})
        Dim TreeNode277 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier Adjustments", 5, 5)
        Dim TreeNode278 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Receivables", 5, 5)
        Dim TreeNode279 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Payables", 5, 5)
        Dim TreeNode280 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check Voucher")
        Dim TreeNode281 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Update Delivery Date", 5, 5)
        Dim TreeNode282 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transactions", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode277, TreeNode278, TreeNode279, TreeNode280, TreeNode281})
        Dim TreeNode283 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier", 5, 5)
        Dim TreeNode284 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank", 5, 5)
        Dim TreeNode285 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Discount Type", 5, 5)
        Dim TreeNode286 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Type", 5, 5)
        Dim TreeNode287 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode283, TreeNode284, TreeNode285, TreeNode286})
        Dim TreeNode288 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Supplier Adjustments", 5, 5)
        Dim TreeNode289 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Check Voucher", 5, 5)
        Dim TreeNode290 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode288, TreeNode289})
        Dim TreeNode291 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustments Per Supplier", 5, 5)
        Dim TreeNode292 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Details", 5, 5)
        Dim TreeNode293 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Request for Payment", 5, 5)
        Dim TreeNode294 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Summary", 5, 5)
        Dim TreeNode295 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Detail", 5, 5)
        Dim TreeNode296 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Invoice", 5, 5)
        Dim TreeNode297 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Disbursement", 5, 5)
        Dim TreeNode298 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payable all Company", 5, 5)
        Dim TreeNode299 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payable per Company", 5, 5)
        Dim TreeNode300 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payable per Company Detail", 5, 5)
        Dim TreeNode301 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Receivables Summary", 5, 5)
        Dim TreeNode302 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Deduction Per Area", 5, 5)
        Dim TreeNode303 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DM Summary", 5, 5)
        Dim TreeNode304 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier SOA", 5, 5)
        Dim TreeNode305 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier Account Aging Summary", 5, 5)
        Dim TreeNode306 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier Account Aging", 5, 5)
        Dim TreeNode307 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode291, TreeNode292, TreeNode293, TreeNode294, TreeNode295, TreeNode296, TreeNode297, TreeNode298, TreeNode299, TreeNode300, TreeNode301, TreeNode302, TreeNode303, TreeNode304, TreeNode305, TreeNode306})
        Dim TreeNode308 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancel Voucher", 5, 5)
        Dim TreeNode309 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Achived", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode308})
        Dim TreeNode310 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Trade", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode282, TreeNode287, TreeNode290, TreeNode307, TreeNode309})
        Dim TreeNode311 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Disbursement", 5, 5)
        Dim TreeNode312 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Disbursement Batch Update", 5, 5)
        Dim TreeNode313 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transactions", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode311, TreeNode312})
        Dim TreeNode314 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier", 5, 5)
        Dim TreeNode315 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank", 5, 5)
        Dim TreeNode316 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chart Of Account", 5, 5)
        Dim TreeNode317 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chart Of Account Class", 5, 5)
        Dim TreeNode318 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chart Of Account Type", 5, 5)
        Dim TreeNode319 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancel Reason")
        Dim TreeNode320 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode314, TreeNode315, TreeNode316, TreeNode317, TreeNode318, TreeNode319})
        Dim TreeNode321 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Disbursement Summary", 5, 5)
        Dim TreeNode322 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Disbursement Detail", 5, 5)
        Dim TreeNode323 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check Summary", 5, 5)
        Dim TreeNode324 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode321, TreeNode322, TreeNode323})
        Dim TreeNode325 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("OPEX", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode313, TreeNode320, TreeNode324})
        Dim TreeNode326 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deposit", 5, 5)
        Dim TreeNode327 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Checks", 5, 5)
        Dim TreeNode328 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Deposit Summary", 5, 5)
        Dim TreeNode329 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Deposit Summary", 5, 5)
        Dim TreeNode330 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank Deposit", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode326, TreeNode327, TreeNode328, TreeNode329})
        Dim TreeNode331 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order", 5, 5)
        Dim TreeNode332 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order - For Approval", 5, 5)
        Dim TreeNode333 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order - Approved", 5, 5)
        Dim TreeNode334 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order - Disapproved", 5, 5)
        Dim TreeNode335 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice", 5, 5)
        Dim TreeNode336 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Summary", 5, 5)
        Dim TreeNode337 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delivery Receiving", 5, 5)
        Dim TreeNode338 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post Receiving", 5, 5)
        Dim TreeNode339 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Returns", 5, 5)
        Dim TreeNode340 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post Return", 5, 5)
        Dim TreeNode341 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Spoilage", 5, 5)
        Dim TreeNode342 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Spoilage Post", 5, 5)
        Dim TreeNode343 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Memo", 5, 5)
        Dim TreeNode344 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Memo Post", 5, 5)
        Dim TreeNode345 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loading Summary", 5, 5)
        Dim TreeNode346 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Loading Summary Post", 5, 5)
        Dim TreeNode347 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Return Invoice", 5, 5)
        Dim TreeNode348 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pending Invoice", 5, 5)
        Dim TreeNode349 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer", 5, 5)
        Dim TreeNode350 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Browse Invoice", 5, 5)
        Dim TreeNode351 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Browse Return", 5, 5)
        Dim TreeNode352 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode331, TreeNode332, TreeNode333, TreeNode334, TreeNode335, TreeNode336, TreeNode337, TreeNode338, TreeNode339, TreeNode340, TreeNode341, TreeNode342, TreeNode343, TreeNode344, TreeNode345, TreeNode346, TreeNode347, TreeNode348, TreeNode349, TreeNode350, TreeNode351})
        Dim TreeNode353 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product", 5, 5)
        Dim TreeNode354 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product Barcode", 5, 5)
        Dim TreeNode355 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Customer", 5, 5)
        Dim TreeNode356 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Agent", 5, 5)
        Dim TreeNode357 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Driver", 5, 5)
        Dim TreeNode358 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier", 5, 5)
        Dim TreeNode359 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode353, TreeNode354, TreeNode355, TreeNode356, TreeNode357, TreeNode358})
        Dim TreeNode360 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Brand", 5, 5)
        Dim TreeNode361 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Category", 5, 5)
        Dim TreeNode362 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unit", 5, 5)
        Dim TreeNode363 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Area Code", 5, 5)
        Dim TreeNode364 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Channel", 5, 5)
        Dim TreeNode365 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plate No", 5, 5)
        Dim TreeNode366 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancel Reason", 5, 5)
        Dim TreeNode367 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Return Reason", 5, 5)
        Dim TreeNode368 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Location", 5, 5)
        Dim TreeNode369 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Warehouse Personnel", 5, 5)
        Dim TreeNode370 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sub Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode360, TreeNode361, TreeNode362, TreeNode363, TreeNode364, TreeNode365, TreeNode366, TreeNode367, TreeNode368, TreeNode369})
        Dim TreeNode371 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Invoice", 5, 5)
        Dim TreeNode372 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Receiving", 5, 5)
        Dim TreeNode373 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Returns", 5, 5)
        Dim TreeNode374 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Spoilage", 5, 5)
        Dim TreeNode375 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted DM", 5, 5)
        Dim TreeNode376 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Loading Summary", 5, 5)
        Dim TreeNode377 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Stock Transfer", 5, 5)
        Dim TreeNode378 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Tracker")
        Dim TreeNode379 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode371, TreeNode372, TreeNode373, TreeNode374, TreeNode375, TreeNode376, TreeNode377, TreeNode378})
        Dim TreeNode380 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Returns Per Agent", 5, 5)
        Dim TreeNode381 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Returns Per Account", 5, 5)
        Dim TreeNode382 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Return", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode380, TreeNode381})
        Dim TreeNode383 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer Summary", 5, 5)
        Dim TreeNode384 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer Per Warehouse", 5, 5)
        Dim TreeNode385 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer Per SKU", 5, 5)
        Dim TreeNode386 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfers", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode383, TreeNode384, TreeNode385})
        Dim TreeNode387 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Memo Summary", 5, 5)
        Dim TreeNode388 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Memo Per Supplier", 5, 5)
        Dim TreeNode389 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DM", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode387, TreeNode388})
        Dim TreeNode390 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Blocked Customer List", 5, 5)
        Dim TreeNode391 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System Inventory", 5, 5)
        Dim TreeNode392 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Packaging Summary", 5, 5)
        Dim TreeNode393 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode382, TreeNode386, TreeNode389, TreeNode390, TreeNode391, TreeNode392})
        Dim TreeNode394 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Return Loading", 5, 5)
        Dim TreeNode395 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancel Invoice", 5, 5)
        Dim TreeNode396 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Archive", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode394, TreeNode395})
        Dim TreeNode397 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory Entry", 5, 5)
        Dim TreeNode398 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Inventory", 5, 5)
        Dim TreeNode399 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report (Per Company)", 5, 5)
        Dim TreeNode400 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report (Summary)", 5, 5)
        Dim TreeNode401 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory Monitor", 5, 5)
        Dim TreeNode402 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Check", 5, 5)
        Dim TreeNode403 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode397, TreeNode398, TreeNode399, TreeNode400, TreeNode401, TreeNode402})
        Dim TreeNode404 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Collection")
        Dim TreeNode405 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remittance", 5, 5)
        Dim TreeNode406 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Credit Memo")
        Dim TreeNode407 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Memo", 5, 5)
        Dim TreeNode408 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order For Approval", 5, 5)
        Dim TreeNode409 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order - Approved", 5, 5)
        Dim TreeNode410 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Order - Disapproved", 5, 5)
        Dim TreeNode411 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode404, TreeNode405, TreeNode406, TreeNode407, TreeNode408, TreeNode409, TreeNode410})
        Dim TreeNode412 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Type", 5, 5)
        Dim TreeNode413 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustments", 5, 5, New System.Windows.Forms.TreeNode() {TreeNode412})
        Dim TreeNode414 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mode of Payment", 5, 5)
        Dim TreeNode415 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode413, TreeNode414})
        Dim TreeNode416 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Collection Summary", 5, 5)
        Dim TreeNode417 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Remittance Summary", 5, 5)
        Dim TreeNode418 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Credit Memo", 5, 5)
        Dim TreeNode419 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Debit Memo")
        Dim TreeNode420 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Invoice", 5, 5)
        Dim TreeNode421 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Tracker", 5, 5)
        Dim TreeNode422 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Browse Invoice", 5, 5)
        Dim TreeNode423 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode416, TreeNode417, TreeNode418, TreeNode419, TreeNode420, TreeNode421, TreeNode422})
        Dim TreeNode424 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancel Invoice", 5, 5)
        Dim TreeNode425 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Archive", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode424})
        Dim TreeNode426 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier Debit Memo", 5, 5)
        Dim TreeNode427 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Deduction Per Area", 5, 5)
        Dim TreeNode428 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Collection Projection Summary", 5, 5)
        Dim TreeNode429 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Collection Projection Per Agent", 5, 5)
        Dim TreeNode430 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales vs Collection", 5, 5)
        Dim TreeNode431 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Blocked Customer List", 5, 5)
        Dim TreeNode432 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Blocking Activity", 5, 5)
        Dim TreeNode433 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode426, TreeNode427, TreeNode428, TreeNode429, TreeNode430, TreeNode431, TreeNode432})
        Dim TreeNode434 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("General Ledger")
        Dim TreeNode435 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Subsidiary Ledger")
        Dim TreeNode436 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("GL Thrend")
        Dim TreeNode437 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("GL", New System.Windows.Forms.TreeNode() {TreeNode434, TreeNode435, TreeNode436})
        Dim TreeNode438 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Statement of Account")
        Dim TreeNode439 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Statement of Account(Letter)")
        Dim TreeNode440 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Aging")
        Dim TreeNode441 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("AR per Agent", 5, 5)
        Dim TreeNode442 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accounts", New System.Windows.Forms.TreeNode() {TreeNode438, TreeNode439, TreeNode440, TreeNode441})
        Dim TreeNode443 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Sale", 5, 5)
        Dim TreeNode444 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Weekly Sale", 5, 5)
        Dim TreeNode445 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Sale", 5, 5)
        Dim TreeNode446 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales", New System.Windows.Forms.TreeNode() {TreeNode443, TreeNode444, TreeNode445})
        Dim TreeNode447 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Delivery Remittance", 5, 5)
        Dim TreeNode448 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Weekly Delivery Remittance", 5, 5)
        Dim TreeNode449 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Delivery Remittance", 5, 5)
        Dim TreeNode450 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delivery Remittance", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode447, TreeNode448, TreeNode449})
        Dim TreeNode451 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Daily Collection Remittance", 5, 5)
        Dim TreeNode452 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Weekly Collection Remittance", 5, 5)
        Dim TreeNode453 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monthly Collection Remittance", 5, 5)
        Dim TreeNode454 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Collection Remitance", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode451, TreeNode452, TreeNode453})
        Dim TreeNode455 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remittance", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode450, TreeNode454})
        Dim TreeNode456 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Per Agent", 5, 5)
        Dim TreeNode457 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Summary Type", 5, 5)
        Dim TreeNode458 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adjustment Summary", 5, 5)
        Dim TreeNode459 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Deduction Per Area", 5, 5)
        Dim TreeNode460 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice Adjustments", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode456, TreeNode457, TreeNode458, TreeNode459})
        Dim TreeNode461 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 5, 5)
        Dim TreeNode462 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Order", 5, 5)
        Dim TreeNode463 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Replenishment", 5, 5)
        Dim TreeNode464 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Book Entry", 5, 5)
        Dim TreeNode465 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode462, TreeNode463, TreeNode464})
        Dim TreeNode466 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product", 5, 5)
        Dim TreeNode467 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier", 5, 5)
        Dim TreeNode468 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Terms")
        Dim TreeNode469 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode466, TreeNode467, TreeNode468})
        Dim TreeNode470 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Brand", 5, 5)
        Dim TreeNode471 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Category", 5, 5)
        Dim TreeNode472 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unit", 5, 5)
        Dim TreeNode473 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sub Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode470, TreeNode471, TreeNode472})
        Dim TreeNode474 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Purchase Order", 5, 5)
        Dim TreeNode475 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Purchase Book Entry", 5, 5)
        Dim TreeNode476 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Posted Pruchase Book Summary", 5, 5)
        Dim TreeNode477 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode474, TreeNode475, TreeNode476})
        Dim TreeNode478 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product Barcode", 5, 5)
        Dim TreeNode479 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product Barcode & Price", 5, 5)
        Dim TreeNode480 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode478, TreeNode479})
        Dim TreeNode481 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User", 5, 5)
        Dim TreeNode482 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Group Template")
        Dim TreeNode483 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Main Menus", 5, 5)
        Dim TreeNode484 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Access Management", New System.Windows.Forms.TreeNode() {TreeNode481, TreeNode482, TreeNode483})
        Dim TreeNode485 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fix Data", 5, 5)
        Dim TreeNode486 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transfer Data", 5, 5)
        Dim TreeNode487 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Manual Update", 5, 5)
        Dim TreeNode488 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data Management", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode485, TreeNode486, TreeNode487})
        Dim TreeNode489 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reference No", 5, 5)
        Dim TreeNode490 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory Schedule", 5, 5)
        Dim TreeNode491 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventory Adjustment", 5, 5)
        Dim TreeNode492 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Company", 5, 5)
        Dim TreeNode493 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product Password", 5, 5)
        Dim TreeNode494 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System Settings")
        Dim TreeNode495 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Setup", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode489, TreeNode490, TreeNode491, TreeNode492, TreeNode493, TreeNode494})
        Dim TreeNode496 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DW Flat File", 5, 5)
        Dim TreeNode497 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DW CM Flat", 5, 5)
        Dim TreeNode498 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Per Agent", 5, 5)
        Dim TreeNode499 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Per SKU", 5, 5)
        Dim TreeNode500 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Per Supplier", 5, 5)
        Dim TreeNode501 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Per Company", 5, 5)
        Dim TreeNode502 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode498, TreeNode499, TreeNode500, TreeNode501})
        Dim TreeNode503 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ware House", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode502})
        Dim TreeNode504 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", 5, 5)
        Dim TreeNode505 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report List", 5, 5)
        Dim TreeNode506 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Items", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode496, TreeNode497, TreeNode503, TreeNode504, TreeNode505})
        Dim TreeNode507 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import Data", 5, 5)
        Dim TreeNode508 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export Data", 5, 5)
        Dim TreeNode509 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Flat File", 5, 5)
        Dim TreeNode510 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sales and Analysis", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode509})
        Dim TreeNode511 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data Minnning", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode507, TreeNode508, TreeNode510})
        Dim TreeNode512 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bulk Delete", 5, 5)
        Dim TreeNode513 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Special Module", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode512})
        Dim TreeNode514 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Product", 5, 5)
        Dim TreeNode515 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Customer")
        Dim TreeNode516 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Agent", 5, 5)
        Dim TreeNode517 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Driver", 5, 5)
        Dim TreeNode518 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Items", New System.Windows.Forms.TreeNode() {TreeNode514, TreeNode515, TreeNode516, TreeNode517})
        Dim TreeNode519 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Brand", 5, 5)
        Dim TreeNode520 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Category", 5, 5)
        Dim TreeNode521 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unit", 5, 5)
        Dim TreeNode522 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Area Code", 5, 5)
        Dim TreeNode523 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Channel", 5, 5)
        Dim TreeNode524 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Location", 5, 5)
        Dim TreeNode525 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sub Item", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode519, TreeNode520, TreeNode521, TreeNode522, TreeNode523, TreeNode524})
        Dim TreeNode526 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("CIS", 5, 5)
        Dim TreeNode527 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Others", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode526})
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MyAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.lblCom = New System.Windows.Forms.ToolStripLabel()
        Me.txtID = New System.Windows.Forms.StatusStrip()
        Me.txtVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtDB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtuserid = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Tree8 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tree7 = New System.Windows.Forms.TreeView()
        Me.tree5 = New System.Windows.Forms.TreeView()
        Me.tree1 = New System.Windows.Forms.TreeView()
        Me.Tree2 = New System.Windows.Forms.TreeView()
        Me.tree6 = New System.Windows.Forms.TreeView()
        Me.Tree4 = New System.Windows.Forms.TreeView()
        Me.Tree3 = New System.Windows.Forms.TreeView()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.txtID.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(911, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.MyAccountToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(134, 6)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(134, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(134, 6)
        '
        'MyAccountToolStripMenuItem
        '
        Me.MyAccountToolStripMenuItem.Name = "MyAccountToolStripMenuItem"
        Me.MyAccountToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.MyAccountToolStripMenuItem.Text = "My account"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(165, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.lblCom})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(911, 37)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 37)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(34, 34)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'lblCom
        '
        Me.lblCom.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblCom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCom.ForeColor = System.Drawing.Color.Green
        Me.lblCom.Name = "lblCom"
        Me.lblCom.Size = New System.Drawing.Size(107, 34)
        Me.lblCom.Text = "ToolStripLabel1"
        '
        'txtID
        '
        Me.txtID.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtVersion, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.txtServer, Me.ToolStripStatusLabel4, Me.txtDB, Me.ToolStripStatusLabel6, Me.txtuserid, Me.ToolStripStatusLabel8, Me.txtName})
        Me.txtID.Location = New System.Drawing.Point(0, 683)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(911, 22)
        Me.txtID.TabIndex = 7
        Me.txtID.Text = "StatusStrip"
        '
        'txtVersion
        '
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(107, 17)
        Me.txtVersion.Text = "Version 5 (build 17)"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel5.Text = " | "
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel1.Text = "Connected"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel2.Text = "Server:"
        '
        'txtServer
        '
        Me.txtServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(49, 17)
        Me.txtServer.Text = "SERVER"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(25, 17)
        Me.ToolStripStatusLabel4.Text = "DB:"
        '
        'txtDB
        '
        Me.txtDB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB.Name = "txtDB"
        Me.txtDB.Size = New System.Drawing.Size(62, 17)
        Me.txtDB.Text = "MasterDB"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel6.Text = "User ID:"
        '
        'txtuserid
        '
        Me.txtuserid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuserid.Name = "txtuserid"
        Me.txtuserid.Size = New System.Drawing.Size(20, 17)
        Me.txtuserid.Text = "ID"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(68, 17)
        Me.ToolStripStatusLabel8.Text = "User Name:"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(56, 17)
        Me.txtName.Text = "txtName"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 622)
        Me.Panel1.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Tree8)
        Me.Panel2.Controls.Add(Me.tree7)
        Me.Panel2.Controls.Add(Me.tree5)
        Me.Panel2.Controls.Add(Me.tree1)
        Me.Panel2.Controls.Add(Me.Tree2)
        Me.Panel2.Controls.Add(Me.tree6)
        Me.Panel2.Controls.Add(Me.Tree4)
        Me.Panel2.Controls.Add(Me.Tree3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(265, 262)
        Me.Panel2.TabIndex = 15
        '
        'Tree8
        '
        Me.Tree8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree8.HotTracking = True
        Me.Tree8.ImageIndex = 0
        Me.Tree8.ImageList = Me.ImageList1
        Me.Tree8.Location = New System.Drawing.Point(88, 117)
        Me.Tree8.Name = "Tree8"
        TreeNode256.ImageIndex = 5
        TreeNode256.Name = "Node6"
        TreeNode256.SelectedImageIndex = 5
        TreeNode256.Text = "Remittance"
        TreeNode257.ImageIndex = 5
        TreeNode257.Name = "Node0"
        TreeNode257.SelectedImageIndex = 5
        TreeNode257.Text = "Deposit"
        TreeNode258.ImageIndex = 5
        TreeNode258.Name = "Node0"
        TreeNode258.SelectedImageIndex = 5
        TreeNode258.Text = "Checks"
        TreeNode259.ImageIndex = 3
        TreeNode259.Name = "Node3"
        TreeNode259.SelectedImageIndex = 3
        TreeNode259.Text = "Transaction"
        TreeNode260.ImageIndex = 5
        TreeNode260.Name = "Node11"
        TreeNode260.SelectedImageIndex = 5
        TreeNode260.Text = "Adjustment Type"
        TreeNode261.ImageIndex = 5
        TreeNode261.Name = "Node9"
        TreeNode261.SelectedImageIndex = 5
        TreeNode261.Text = "Adjustments"
        TreeNode262.ImageIndex = 5
        TreeNode262.Name = "Node10"
        TreeNode262.SelectedImageIndex = 5
        TreeNode262.Text = "Mode of Payment"
        TreeNode263.ImageIndex = 5
        TreeNode263.Name = "Node2"
        TreeNode263.SelectedImageIndex = 5
        TreeNode263.Text = "Bank"
        TreeNode264.ImageIndex = 3
        TreeNode264.Name = "Node4"
        TreeNode264.SelectedImageIndex = 3
        TreeNode264.Text = "Items"
        TreeNode265.ImageIndex = 5
        TreeNode265.Name = "Node2"
        TreeNode265.SelectedImageIndex = 5
        TreeNode265.Text = "Posted Remittance Summary"
        TreeNode266.ImageIndex = 5
        TreeNode266.Name = "Node0"
        TreeNode266.SelectedImageIndex = 5
        TreeNode266.Text = "Posted Invoice"
        TreeNode267.ImageIndex = 5
        TreeNode267.Name = "Node0"
        TreeNode267.SelectedImageIndex = 5
        TreeNode267.Text = "Invoice Tracker"
        TreeNode268.ImageIndex = 5
        TreeNode268.Name = "Node0"
        TreeNode268.SelectedImageIndex = 5
        TreeNode268.Text = "Browse Invoice"
        TreeNode269.ImageIndex = 3
        TreeNode269.Name = "Node1"
        TreeNode269.SelectedImageIndex = 3
        TreeNode269.Text = "History"
        TreeNode270.ImageIndex = 5
        TreeNode270.Name = "Node1"
        TreeNode270.SelectedImageIndex = 5
        TreeNode270.Text = "Collection Projection Per Agent"
        TreeNode271.ImageIndex = 5
        TreeNode271.Name = "Node2"
        TreeNode271.SelectedImageIndex = 5
        TreeNode271.Text = "Sales vs Collection"
        TreeNode272.ImageIndex = 5
        TreeNode272.Name = "Node0"
        TreeNode272.SelectedImageIndex = 5
        TreeNode272.Text = "Deposit Summary"
        TreeNode273.ImageIndex = 5
        TreeNode273.Name = "Node1"
        TreeNode273.SelectedImageIndex = 5
        TreeNode273.Text = "Daily Deposit Summary"
        TreeNode274.ImageIndex = 5
        TreeNode274.Name = "Node0"
        TreeNode274.SelectedImageIndex = 5
        TreeNode274.Text = "Checks On Hand"
        TreeNode275.ImageIndex = 5
        TreeNode275.Name = "Node1"
        TreeNode275.SelectedImageIndex = 5
        TreeNode275.Text = "Deposited Checks"
        TreeNode276.ImageIndex = 3
        TreeNode276.Name = "Node0"
        TreeNode276.SelectedImageIndex = 3
        TreeNode276.Text = "Reports"
        Me.Tree8.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode259, TreeNode264, TreeNode269, TreeNode276})
        Me.Tree8.SelectedImageIndex = 0
        Me.Tree8.Size = New System.Drawing.Size(75, 49)
        Me.Tree8.TabIndex = 14
        Me.Tree8.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add.jpg")
        Me.ImageList1.Images.SetKeyName(1, "FOLDER2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "FOLDER3.jpg")
        Me.ImageList1.Images.SetKeyName(3, "FOLDER22.jpg")
        Me.ImageList1.Images.SetKeyName(4, "FOLDERS.jpg")
        Me.ImageList1.Images.SetKeyName(5, "item.jpg")
        Me.ImageList1.Images.SetKeyName(6, "remove.jpg")
        Me.ImageList1.Images.SetKeyName(7, "update.png")
        '
        'tree7
        '
        Me.tree7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree7.HotTracking = True
        Me.tree7.ImageIndex = 0
        Me.tree7.ImageList = Me.ImageList1
        Me.tree7.Location = New System.Drawing.Point(7, 117)
        Me.tree7.Name = "tree7"
        TreeNode277.ImageIndex = 5
        TreeNode277.Name = "Node0"
        TreeNode277.SelectedImageIndex = 5
        TreeNode277.Text = "Supplier Adjustments"
        TreeNode278.ImageIndex = 5
        TreeNode278.Name = "Node1"
        TreeNode278.SelectedImageIndex = 5
        TreeNode278.Text = "Account Receivables"
        TreeNode279.ImageIndex = 5
        TreeNode279.Name = "Node0"
        TreeNode279.SelectedImageIndex = 5
        TreeNode279.Text = "Account Payables"
        TreeNode280.ImageKey = "item.jpg"
        TreeNode280.Name = "Node2"
        TreeNode280.SelectedImageKey = "item.jpg"
        TreeNode280.Text = "Check Voucher"
        TreeNode281.ImageIndex = 5
        TreeNode281.Name = "Node0"
        TreeNode281.SelectedImageIndex = 5
        TreeNode281.Text = "Update Delivery Date"
        TreeNode282.ImageIndex = 3
        TreeNode282.Name = "Node0"
        TreeNode282.SelectedImageIndex = 3
        TreeNode282.Text = "Transactions"
        TreeNode283.ImageIndex = 5
        TreeNode283.Name = "Node6"
        TreeNode283.SelectedImageIndex = 5
        TreeNode283.Text = "Supplier"
        TreeNode284.ImageIndex = 5
        TreeNode284.Name = "Node0"
        TreeNode284.SelectedImageIndex = 5
        TreeNode284.Text = "Bank"
        TreeNode285.ImageIndex = 5
        TreeNode285.Name = "Node4"
        TreeNode285.SelectedImageIndex = 5
        TreeNode285.Text = "Discount Type"
        TreeNode286.ImageIndex = 5
        TreeNode286.Name = "Node5"
        TreeNode286.SelectedImageIndex = 5
        TreeNode286.Text = "Adjustment Type"
        TreeNode287.ImageIndex = 3
        TreeNode287.Name = "Node3"
        TreeNode287.SelectedImageIndex = 3
        TreeNode287.Text = "Items"
        TreeNode288.ImageIndex = 5
        TreeNode288.Name = "Node12"
        TreeNode288.SelectedImageIndex = 5
        TreeNode288.Text = "Posted Supplier Adjustments"
        TreeNode289.ImageIndex = 5
        TreeNode289.Name = "Node13"
        TreeNode289.SelectedImageIndex = 5
        TreeNode289.Text = "Posted Check Voucher"
        TreeNode290.ImageIndex = 3
        TreeNode290.Name = "Node8"
        TreeNode290.SelectedImageIndex = 3
        TreeNode290.Text = "History"
        TreeNode291.ImageIndex = 5
        TreeNode291.Name = "Node14"
        TreeNode291.SelectedImageIndex = 5
        TreeNode291.Text = "Adjustments Per Supplier"
        TreeNode292.ImageIndex = 5
        TreeNode292.Name = "Node0"
        TreeNode292.SelectedImageIndex = 5
        TreeNode292.Text = "Adjustment Details"
        TreeNode293.ImageIndex = 5
        TreeNode293.Name = "Node1"
        TreeNode293.SelectedImageIndex = 5
        TreeNode293.Text = "Request for Payment"
        TreeNode294.ImageIndex = 5
        TreeNode294.Name = "Node0"
        TreeNode294.SelectedImageIndex = 5
        TreeNode294.Text = "Purchase Summary"
        TreeNode295.ImageIndex = 5
        TreeNode295.Name = "Node1"
        TreeNode295.SelectedImageIndex = 5
        TreeNode295.Text = "Purchase Detail"
        TreeNode296.ImageIndex = 5
        TreeNode296.Name = "Node0"
        TreeNode296.SelectedImageIndex = 5
        TreeNode296.Text = "Purchase Invoice"
        TreeNode297.ImageIndex = 5
        TreeNode297.Name = "Node1"
        TreeNode297.SelectedImageIndex = 5
        TreeNode297.Text = "Disbursement"
        TreeNode298.ImageIndex = 5
        TreeNode298.Name = "Node0"
        TreeNode298.SelectedImageIndex = 5
        TreeNode298.Text = "Payable all Company"
        TreeNode299.ImageIndex = 5
        TreeNode299.Name = "Node2"
        TreeNode299.SelectedImageIndex = 5
        TreeNode299.Text = "Payable per Company"
        TreeNode300.ImageIndex = 5
        TreeNode300.Name = "Node0"
        TreeNode300.SelectedImageIndex = 5
        TreeNode300.Text = "Payable per Company Detail"
        TreeNode301.ImageIndex = 5
        TreeNode301.Name = "Node0"
        TreeNode301.SelectedImageIndex = 5
        TreeNode301.Text = "Receivables Summary"
        TreeNode302.ImageIndex = 5
        TreeNode302.Name = "Node0"
        TreeNode302.SelectedImageIndex = 5
        TreeNode302.Text = "Invoice Deduction Per Area"
        TreeNode303.ImageIndex = 5
        TreeNode303.Name = "Node0"
        TreeNode303.SelectedImageIndex = 5
        TreeNode303.Text = "DM Summary"
        TreeNode304.ImageIndex = 5
        TreeNode304.Name = "Node2"
        TreeNode304.SelectedImageIndex = 5
        TreeNode304.Text = "Supplier SOA"
        TreeNode305.ImageIndex = 5
        TreeNode305.Name = "Node0"
        TreeNode305.SelectedImageIndex = 5
        TreeNode305.Text = "Supplier Account Aging Summary"
        TreeNode306.ImageIndex = 5
        TreeNode306.Name = "Node1"
        TreeNode306.SelectedImageIndex = 5
        TreeNode306.Text = "Supplier Account Aging"
        TreeNode307.ImageIndex = 3
        TreeNode307.Name = "Node7"
        TreeNode307.SelectedImageIndex = 3
        TreeNode307.Text = "Reports"
        TreeNode308.ImageIndex = 5
        TreeNode308.Name = "Node10"
        TreeNode308.SelectedImageIndex = 5
        TreeNode308.Text = "Cancel Voucher"
        TreeNode309.ImageIndex = 3
        TreeNode309.Name = "Node9"
        TreeNode309.SelectedImageIndex = 3
        TreeNode309.Text = "Achived"
        TreeNode310.ImageIndex = 3
        TreeNode310.Name = "Node0"
        TreeNode310.SelectedImageIndex = 3
        TreeNode310.Text = "Trade"
        TreeNode311.ImageIndex = 5
        TreeNode311.Name = "Node0"
        TreeNode311.SelectedImageIndex = 5
        TreeNode311.Text = "Cash Disbursement"
        TreeNode312.ImageIndex = 5
        TreeNode312.Name = "Node0"
        TreeNode312.SelectedImageIndex = 5
        TreeNode312.Text = "Disbursement Batch Update"
        TreeNode313.ImageIndex = 3
        TreeNode313.Name = "Node2"
        TreeNode313.SelectedImageIndex = 3
        TreeNode313.Text = "Transactions"
        TreeNode314.ImageIndex = 5
        TreeNode314.Name = "Node5"
        TreeNode314.SelectedImageIndex = 5
        TreeNode314.Text = "Supplier"
        TreeNode315.ImageIndex = 5
        TreeNode315.Name = "Node6"
        TreeNode315.SelectedImageIndex = 5
        TreeNode315.Text = "Bank"
        TreeNode316.ImageIndex = 5
        TreeNode316.Name = "Node0"
        TreeNode316.SelectedImageIndex = 5
        TreeNode316.Text = "Chart Of Account"
        TreeNode317.ImageIndex = 5
        TreeNode317.Name = "Node2"
        TreeNode317.SelectedImageIndex = 5
        TreeNode317.Text = "Chart Of Account Class"
        TreeNode318.ImageIndex = 5
        TreeNode318.Name = "Node1"
        TreeNode318.SelectedImageIndex = 5
        TreeNode318.Text = "Chart Of Account Type"
        TreeNode319.ImageKey = "item.jpg"
        TreeNode319.Name = "Node0"
        TreeNode319.SelectedImageIndex = 5
        TreeNode319.Text = "Cancel Reason"
        TreeNode320.ImageIndex = 3
        TreeNode320.Name = "Node4"
        TreeNode320.SelectedImageIndex = 3
        TreeNode320.Text = "Items"
        TreeNode321.ImageIndex = 5
        TreeNode321.Name = "Node0"
        TreeNode321.SelectedImageIndex = 5
        TreeNode321.Text = "Cash Disbursement Summary"
        TreeNode322.ImageIndex = 5
        TreeNode322.Name = "Node1"
        TreeNode322.SelectedImageIndex = 5
        TreeNode322.Text = "Cash Disbursement Detail"
        TreeNode323.ImageIndex = 5
        TreeNode323.Name = "Node0"
        TreeNode323.SelectedImageIndex = 5
        TreeNode323.Text = "Check Summary"
        TreeNode324.ImageIndex = 3
        TreeNode324.Name = "Node3"
        TreeNode324.SelectedImageIndex = 3
        TreeNode324.Text = "Reports"
        TreeNode325.ImageIndex = 3
        TreeNode325.Name = "Node1"
        TreeNode325.SelectedImageIndex = 3
        TreeNode325.Text = "OPEX"
        TreeNode326.ImageIndex = 5
        TreeNode326.Name = "Node1"
        TreeNode326.SelectedImageIndex = 5
        TreeNode326.Text = "Deposit"
        TreeNode327.ImageIndex = 5
        TreeNode327.Name = "Node3"
        TreeNode327.SelectedImageIndex = 5
        TreeNode327.Text = "Checks"
        TreeNode328.ImageIndex = 5
        TreeNode328.Name = "Node2"
        TreeNode328.SelectedImageIndex = 5
        TreeNode328.Text = "Deposit Summary"
        TreeNode329.ImageIndex = 5
        TreeNode329.Name = "Node4"
        TreeNode329.SelectedImageIndex = 5
        TreeNode329.Text = "Daily Deposit Summary"
        TreeNode330.ImageIndex = 3
        TreeNode330.Name = "Node0"
        TreeNode330.SelectedImageIndex = 3
        TreeNode330.Text = "Bank Deposit"
        Me.tree7.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode310, TreeNode325, TreeNode330})
        Me.tree7.SelectedImageIndex = 0
        Me.tree7.Size = New System.Drawing.Size(75, 49)
        Me.tree7.TabIndex = 13
        Me.tree7.Visible = False
        '
        'tree5
        '
        Me.tree5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree5.HotTracking = True
        Me.tree5.ImageIndex = 0
        Me.tree5.ImageList = Me.ImageList1
        Me.tree5.Location = New System.Drawing.Point(88, 62)
        Me.tree5.Name = "tree5"
        TreeNode331.ImageIndex = 5
        TreeNode331.Name = "Node0"
        TreeNode331.SelectedImageIndex = 5
        TreeNode331.Text = "Order"
        TreeNode332.ImageIndex = 5
        TreeNode332.Name = "Node0"
        TreeNode332.SelectedImageIndex = 5
        TreeNode332.Text = "Order - For Approval"
        TreeNode333.ImageIndex = 5
        TreeNode333.Name = "Node1"
        TreeNode333.SelectedImageIndex = 5
        TreeNode333.Text = "Order - Approved"
        TreeNode334.ImageIndex = 5
        TreeNode334.Name = "Node0"
        TreeNode334.SelectedImageIndex = 5
        TreeNode334.Text = "Order - Disapproved"
        TreeNode335.ImageIndex = 5
        TreeNode335.Name = "Node1"
        TreeNode335.SelectedImageIndex = 5
        TreeNode335.Text = "Invoice"
        TreeNode336.ImageIndex = 5
        TreeNode336.Name = "Node0"
        TreeNode336.SelectedImageIndex = 5
        TreeNode336.Text = "Summary"
        TreeNode337.ImageIndex = 5
        TreeNode337.Name = "Node2"
        TreeNode337.SelectedImageIndex = 5
        TreeNode337.Text = "Delivery Receiving"
        TreeNode338.ImageIndex = 5
        TreeNode338.Name = "Node1"
        TreeNode338.SelectedImageIndex = 5
        TreeNode338.Text = "Post Receiving"
        TreeNode339.ImageIndex = 5
        TreeNode339.Name = "Node0"
        TreeNode339.SelectedImageIndex = 5
        TreeNode339.Text = "Returns"
        TreeNode340.ImageIndex = 5
        TreeNode340.Name = "Node1"
        TreeNode340.SelectedImageIndex = 5
        TreeNode340.Text = "Post Return"
        TreeNode341.ImageIndex = 5
        TreeNode341.Name = "Node1"
        TreeNode341.SelectedImageIndex = 5
        TreeNode341.Text = "Spoilage"
        TreeNode342.ImageIndex = 5
        TreeNode342.Name = "Node0"
        TreeNode342.SelectedImageIndex = 5
        TreeNode342.Text = "Spoilage Post"
        TreeNode343.ImageIndex = 5
        TreeNode343.Name = "Node0"
        TreeNode343.SelectedImageIndex = 5
        TreeNode343.Text = "Debit Memo"
        TreeNode344.ImageIndex = 5
        TreeNode344.Name = "Node0"
        TreeNode344.SelectedImageIndex = 5
        TreeNode344.Text = "Debit Memo Post"
        TreeNode345.ImageIndex = 5
        TreeNode345.Name = "Node0"
        TreeNode345.SelectedImageIndex = 5
        TreeNode345.Text = "Loading Summary"
        TreeNode346.ImageIndex = 5
        TreeNode346.Name = "Node0"
        TreeNode346.SelectedImageIndex = 5
        TreeNode346.Text = "Loading Summary Post"
        TreeNode347.ImageIndex = 5
        TreeNode347.Name = "Node1"
        TreeNode347.SelectedImageIndex = 5
        TreeNode347.Text = "Return Invoice"
        TreeNode348.ImageIndex = 5
        TreeNode348.Name = "Node0"
        TreeNode348.SelectedImageIndex = 5
        TreeNode348.Text = "Pending Invoice"
        TreeNode349.ImageIndex = 5
        TreeNode349.Name = "name1"
        TreeNode349.SelectedImageIndex = 5
        TreeNode349.Text = "Stock Transfer"
        TreeNode350.ImageIndex = 5
        TreeNode350.Name = "Node0"
        TreeNode350.SelectedImageIndex = 5
        TreeNode350.Text = "Browse Invoice"
        TreeNode351.ImageIndex = 5
        TreeNode351.Name = "Node0"
        TreeNode351.SelectedImageIndex = 5
        TreeNode351.Text = "Browse Return"
        TreeNode352.ImageIndex = 3
        TreeNode352.Name = "Node0"
        TreeNode352.SelectedImageIndex = 3
        TreeNode352.Text = "Transaction"
        TreeNode353.ImageIndex = 5
        TreeNode353.Name = "Node1"
        TreeNode353.SelectedImageIndex = 5
        TreeNode353.Text = "Product"
        TreeNode354.ImageIndex = 5
        TreeNode354.Name = "Node0"
        TreeNode354.SelectedImageIndex = 5
        TreeNode354.Text = "Product Barcode"
        TreeNode355.ImageIndex = 5
        TreeNode355.Name = "Node0"
        TreeNode355.SelectedImageIndex = 5
        TreeNode355.Text = "Customer"
        TreeNode356.ImageIndex = 5
        TreeNode356.Name = "Node1"
        TreeNode356.SelectedImageIndex = 5
        TreeNode356.Text = "Agent"
        TreeNode357.ImageIndex = 5
        TreeNode357.Name = "Node0"
        TreeNode357.SelectedImageIndex = 5
        TreeNode357.Text = "Driver"
        TreeNode358.ImageIndex = 5
        TreeNode358.Name = "Node0"
        TreeNode358.SelectedImageIndex = 5
        TreeNode358.Text = "Supplier"
        TreeNode359.ImageIndex = 3
        TreeNode359.Name = "Node0"
        TreeNode359.SelectedImageIndex = 3
        TreeNode359.Text = "Items"
        TreeNode360.ImageIndex = 5
        TreeNode360.Name = "Node0"
        TreeNode360.SelectedImageIndex = 5
        TreeNode360.Text = "Brand"
        TreeNode361.ImageIndex = 5
        TreeNode361.Name = "Node2"
        TreeNode361.SelectedImageIndex = 5
        TreeNode361.Text = "Category"
        TreeNode362.ImageIndex = 5
        TreeNode362.Name = "Node0"
        TreeNode362.SelectedImageIndex = 5
        TreeNode362.Text = "Unit"
        TreeNode363.ImageIndex = 5
        TreeNode363.Name = "Node0"
        TreeNode363.SelectedImageIndex = 5
        TreeNode363.Text = "Area Code"
        TreeNode364.ImageIndex = 5
        TreeNode364.Name = "Node0"
        TreeNode364.SelectedImageIndex = 5
        TreeNode364.Text = "Channel"
        TreeNode365.ImageIndex = 5
        TreeNode365.Name = "Node0"
        TreeNode365.SelectedImageIndex = 5
        TreeNode365.Text = "Plate No"
        TreeNode366.ImageIndex = 5
        TreeNode366.Name = "Node0"
        TreeNode366.SelectedImageIndex = 5
        TreeNode366.Text = "Cancel Reason"
        TreeNode367.ImageIndex = 5
        TreeNode367.Name = "Node0"
        TreeNode367.SelectedImageIndex = 5
        TreeNode367.Text = "Return Reason"
        TreeNode368.ImageIndex = 5
        TreeNode368.Name = "Node0"
        TreeNode368.SelectedImageIndex = 5
        TreeNode368.Text = "Location"
        TreeNode369.ImageIndex = 5
        TreeNode369.Name = "Node0"
        TreeNode369.SelectedImageIndex = 5
        TreeNode369.Text = "Warehouse Personnel"
        TreeNode370.ImageIndex = 3
        TreeNode370.Name = "Node2"
        TreeNode370.SelectedImageIndex = 3
        TreeNode370.Text = "Sub Items"
        TreeNode371.ImageIndex = 5
        TreeNode371.Name = "Node1"
        TreeNode371.SelectedImageIndex = 5
        TreeNode371.Text = "Posted Invoice"
        TreeNode372.ImageIndex = 5
        TreeNode372.Name = "Node0"
        TreeNode372.SelectedImageIndex = 5
        TreeNode372.Text = "Posted Receiving"
        TreeNode373.ImageIndex = 5
        TreeNode373.Name = "Node0"
        TreeNode373.SelectedImageIndex = 5
        TreeNode373.Text = "Posted Returns"
        TreeNode374.ImageIndex = 5
        TreeNode374.Name = "Node1"
        TreeNode374.SelectedImageIndex = 5
        TreeNode374.Text = "Posted Spoilage"
        TreeNode375.ImageIndex = 5
        TreeNode375.Name = "Node0"
        TreeNode375.SelectedImageIndex = 5
        TreeNode375.Text = "Posted DM"
        TreeNode376.ImageIndex = 5
        TreeNode376.Name = "Node0"
        TreeNode376.SelectedImageIndex = 5
        TreeNode376.Text = "Posted Loading Summary"
        TreeNode377.ImageIndex = 5
        TreeNode377.Name = "Node0"
        TreeNode377.SelectedImageIndex = 5
        TreeNode377.Text = "Posted Stock Transfer"
        TreeNode378.ImageKey = "item.jpg"
        TreeNode378.Name = "Node0"
        TreeNode378.SelectedImageIndex = 5
        TreeNode378.Text = "Invoice Tracker"
        TreeNode379.ImageIndex = 3
        TreeNode379.Name = "Node0"
        TreeNode379.SelectedImageIndex = 3
        TreeNode379.Text = "History"
        TreeNode380.ImageIndex = 5
        TreeNode380.Name = "Node1"
        TreeNode380.SelectedImageIndex = 5
        TreeNode380.Text = "Returns Per Agent"
        TreeNode381.ImageIndex = 5
        TreeNode381.Name = "Node2"
        TreeNode381.SelectedImageIndex = 5
        TreeNode381.Text = "Returns Per Account"
        TreeNode382.ImageIndex = 3
        TreeNode382.Name = "Node0"
        TreeNode382.SelectedImageIndex = 3
        TreeNode382.Text = "Return"
        TreeNode383.ImageIndex = 5
        TreeNode383.Name = "Node1"
        TreeNode383.SelectedImageIndex = 5
        TreeNode383.Text = "Stock Transfer Summary"
        TreeNode384.ImageIndex = 5
        TreeNode384.Name = "Node2"
        TreeNode384.SelectedImageIndex = 5
        TreeNode384.Text = "Stock Transfer Per Warehouse"
        TreeNode385.ImageIndex = 5
        TreeNode385.Name = "Node3"
        TreeNode385.SelectedImageIndex = 5
        TreeNode385.Text = "Stock Transfer Per SKU"
        TreeNode386.ImageIndex = 3
        TreeNode386.Name = "Node0"
        TreeNode386.SelectedImageIndex = 3
        TreeNode386.Text = "Stock Transfers"
        TreeNode387.ImageIndex = 5
        TreeNode387.Name = "Node1"
        TreeNode387.SelectedImageIndex = 5
        TreeNode387.Text = "Debit Memo Summary"
        TreeNode388.ImageIndex = 5
        TreeNode388.Name = "Node2"
        TreeNode388.SelectedImageIndex = 5
        TreeNode388.Text = "Debit Memo Per Supplier"
        TreeNode389.ImageIndex = 3
        TreeNode389.Name = "Node0"
        TreeNode389.SelectedImageIndex = 3
        TreeNode389.Text = "DM"
        TreeNode390.ImageIndex = 5
        TreeNode390.Name = "Node0"
        TreeNode390.SelectedImageIndex = 5
        TreeNode390.Text = "Blocked Customer List"
        TreeNode391.ImageIndex = 5
        TreeNode391.Name = "Node0"
        TreeNode391.SelectedImageIndex = 5
        TreeNode391.Text = "System Inventory"
        TreeNode392.ImageIndex = 5
        TreeNode392.Name = "Node0"
        TreeNode392.SelectedImageIndex = 5
        TreeNode392.Text = "Packaging Summary"
        TreeNode393.ImageIndex = 3
        TreeNode393.Name = "Node3"
        TreeNode393.SelectedImageIndex = 3
        TreeNode393.Text = "Reports"
        TreeNode394.ImageIndex = 5
        TreeNode394.Name = "Node0"
        TreeNode394.SelectedImageIndex = 5
        TreeNode394.Text = "Return Loading"
        TreeNode395.ImageIndex = 5
        TreeNode395.Name = "Node0"
        TreeNode395.SelectedImageIndex = 5
        TreeNode395.Text = "Cancel Invoice"
        TreeNode396.ImageIndex = 3
        TreeNode396.Name = "Node0"
        TreeNode396.SelectedImageIndex = 3
        TreeNode396.Text = "Archive"
        TreeNode397.ImageIndex = 5
        TreeNode397.Name = "Node1"
        TreeNode397.SelectedImageIndex = 5
        TreeNode397.Text = "Inventory Entry"
        TreeNode398.ImageIndex = 5
        TreeNode398.Name = "Node0"
        TreeNode398.SelectedImageIndex = 5
        TreeNode398.Text = "Posted Inventory"
        TreeNode399.ImageIndex = 5
        TreeNode399.Name = "Node1"
        TreeNode399.SelectedImageIndex = 5
        TreeNode399.Text = "Report (Per Company)"
        TreeNode400.ImageIndex = 5
        TreeNode400.Name = "Node2"
        TreeNode400.SelectedImageIndex = 5
        TreeNode400.Text = "Report (Summary)"
        TreeNode401.ImageIndex = 5
        TreeNode401.Name = "Node0"
        TreeNode401.SelectedImageIndex = 5
        TreeNode401.Text = "Inventory Monitor"
        TreeNode402.ImageIndex = 5
        TreeNode402.Name = "Node0"
        TreeNode402.SelectedImageIndex = 5
        TreeNode402.Text = "Stock Check"
        TreeNode403.ImageIndex = 3
        TreeNode403.Name = "Node0"
        TreeNode403.SelectedImageIndex = 3
        TreeNode403.Text = "Inventory"
        Me.tree5.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode352, TreeNode359, TreeNode370, TreeNode379, TreeNode393, TreeNode396, TreeNode403})
        Me.tree5.SelectedImageIndex = 0
        Me.tree5.Size = New System.Drawing.Size(75, 49)
        Me.tree5.TabIndex = 9
        Me.tree5.Visible = False
        '
        'tree1
        '
        Me.tree1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree1.HotTracking = True
        Me.tree1.ImageIndex = 0
        Me.tree1.ImageList = Me.ImageList1
        Me.tree1.Location = New System.Drawing.Point(7, 7)
        Me.tree1.Name = "tree1"
        TreeNode404.ImageIndex = 5
        TreeNode404.Name = "Node5"
        TreeNode404.SelectedImageKey = "item.jpg"
        TreeNode404.Text = "Collection"
        TreeNode405.ImageIndex = 5
        TreeNode405.Name = "Node6"
        TreeNode405.SelectedImageIndex = 5
        TreeNode405.Text = "Remittance"
        TreeNode406.ImageIndex = 5
        TreeNode406.Name = "Node7"
        TreeNode406.SelectedImageKey = "item.jpg"
        TreeNode406.Text = "Credit Memo"
        TreeNode407.ImageIndex = 5
        TreeNode407.Name = "Node0"
        TreeNode407.SelectedImageIndex = 5
        TreeNode407.Text = "Debit Memo"
        TreeNode408.ImageIndex = 5
        TreeNode408.Name = "Node0"
        TreeNode408.SelectedImageIndex = 5
        TreeNode408.Text = "Order For Approval"
        TreeNode409.ImageIndex = 5
        TreeNode409.Name = "Node0"
        TreeNode409.SelectedImageIndex = 5
        TreeNode409.Text = "Order - Approved"
        TreeNode410.ImageIndex = 5
        TreeNode410.Name = "Node1"
        TreeNode410.SelectedImageIndex = 5
        TreeNode410.Text = "Order - Disapproved"
        TreeNode411.ImageIndex = 3
        TreeNode411.Name = "Node3"
        TreeNode411.SelectedImageIndex = 3
        TreeNode411.Text = "Transaction"
        TreeNode412.ImageIndex = 5
        TreeNode412.Name = "Node11"
        TreeNode412.SelectedImageIndex = 5
        TreeNode412.Text = "Adjustment Type"
        TreeNode413.ImageIndex = 5
        TreeNode413.Name = "Node9"
        TreeNode413.SelectedImageIndex = 5
        TreeNode413.Text = "Adjustments"
        TreeNode414.ImageIndex = 5
        TreeNode414.Name = "Node10"
        TreeNode414.SelectedImageIndex = 5
        TreeNode414.Text = "Mode of Payment"
        TreeNode415.ImageIndex = 3
        TreeNode415.Name = "Node4"
        TreeNode415.SelectedImageIndex = 3
        TreeNode415.Text = "Items"
        TreeNode416.ImageIndex = 5
        TreeNode416.Name = "Node0"
        TreeNode416.SelectedImageIndex = 5
        TreeNode416.Text = "Posted Collection Summary"
        TreeNode417.ImageIndex = 5
        TreeNode417.Name = "Node2"
        TreeNode417.SelectedImageIndex = 5
        TreeNode417.Text = "Posted Remittance Summary"
        TreeNode418.ImageIndex = 5
        TreeNode418.Name = "Node0"
        TreeNode418.SelectedImageIndex = 5
        TreeNode418.Text = "Posted Credit Memo"
        TreeNode419.ImageKey = "item.jpg"
        TreeNode419.Name = "Node1"
        TreeNode419.SelectedImageIndex = 5
        TreeNode419.Text = "Posted Debit Memo"
        TreeNode420.ImageIndex = 5
        TreeNode420.Name = "Node0"
        TreeNode420.SelectedImageIndex = 5
        TreeNode420.Text = "Posted Invoice"
        TreeNode421.ImageIndex = 5
        TreeNode421.Name = "Node0"
        TreeNode421.SelectedImageIndex = 5
        TreeNode421.Text = "Invoice Tracker"
        TreeNode422.ImageIndex = 5
        TreeNode422.Name = "Node0"
        TreeNode422.SelectedImageIndex = 5
        TreeNode422.Text = "Browse Invoice"
        TreeNode423.ImageIndex = 3
        TreeNode423.Name = "Node1"
        TreeNode423.SelectedImageIndex = 3
        TreeNode423.Text = "History"
        TreeNode424.ImageIndex = 5
        TreeNode424.Name = "Node1"
        TreeNode424.SelectedImageIndex = 5
        TreeNode424.Text = "Cancel Invoice"
        TreeNode425.ImageIndex = 3
        TreeNode425.Name = "Node0"
        TreeNode425.SelectedImageIndex = 3
        TreeNode425.Text = "Archive"
        TreeNode426.ImageIndex = 5
        TreeNode426.Name = "Node1"
        TreeNode426.SelectedImageIndex = 5
        TreeNode426.Text = "Supplier Debit Memo"
        TreeNode427.ImageIndex = 5
        TreeNode427.Name = "Node0"
        TreeNode427.SelectedImageIndex = 5
        TreeNode427.Text = "Invoice Deduction Per Area"
        TreeNode428.ImageIndex = 5
        TreeNode428.Name = "Node0"
        TreeNode428.SelectedImageIndex = 5
        TreeNode428.Text = "Collection Projection Summary"
        TreeNode429.ImageIndex = 5
        TreeNode429.Name = "Node1"
        TreeNode429.SelectedImageIndex = 5
        TreeNode429.Text = "Collection Projection Per Agent"
        TreeNode430.ImageIndex = 5
        TreeNode430.Name = "Node2"
        TreeNode430.SelectedImageIndex = 5
        TreeNode430.Text = "Sales vs Collection"
        TreeNode431.ImageIndex = 5
        TreeNode431.Name = "Node0"
        TreeNode431.SelectedImageIndex = 5
        TreeNode431.Text = "Blocked Customer List"
        TreeNode432.ImageIndex = 5
        TreeNode432.Name = "Node0"
        TreeNode432.SelectedImageIndex = 5
        TreeNode432.Text = "Daily Blocking Activity"
        TreeNode433.ImageIndex = 3
        TreeNode433.Name = "Node0"
        TreeNode433.SelectedImageIndex = 3
        TreeNode433.Text = "Reports"
        Me.tree1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode411, TreeNode415, TreeNode423, TreeNode425, TreeNode433})
        Me.tree1.SelectedImageIndex = 0
        Me.tree1.Size = New System.Drawing.Size(75, 49)
        Me.tree1.TabIndex = 2
        Me.tree1.Visible = False
        '
        'Tree2
        '
        Me.Tree2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree2.HotTracking = True
        Me.Tree2.ImageIndex = 0
        Me.Tree2.ImageList = Me.ImageList1
        Me.Tree2.Location = New System.Drawing.Point(88, 7)
        Me.Tree2.Name = "Tree2"
        TreeNode434.ImageIndex = 5
        TreeNode434.Name = "Node2"
        TreeNode434.SelectedImageKey = "item.jpg"
        TreeNode434.Text = "General Ledger"
        TreeNode435.ImageIndex = 5
        TreeNode435.Name = "Node3"
        TreeNode435.SelectedImageKey = "item.jpg"
        TreeNode435.Text = "Subsidiary Ledger"
        TreeNode436.ImageIndex = 5
        TreeNode436.Name = "Node9"
        TreeNode436.SelectedImageKey = "item.jpg"
        TreeNode436.Text = "GL Thrend"
        TreeNode437.ImageIndex = 3
        TreeNode437.Name = "Node0"
        TreeNode437.SelectedImageKey = "FOLDER22.jpg"
        TreeNode437.Text = "GL"
        TreeNode438.ImageIndex = 5
        TreeNode438.Name = "Node4"
        TreeNode438.SelectedImageKey = "item.jpg"
        TreeNode438.Text = "Statement of Account"
        TreeNode439.ImageIndex = 5
        TreeNode439.Name = "Node5"
        TreeNode439.SelectedImageKey = "item.jpg"
        TreeNode439.Text = "Statement of Account(Letter)"
        TreeNode440.ImageIndex = 5
        TreeNode440.Name = "Node0"
        TreeNode440.SelectedImageKey = "item.jpg"
        TreeNode440.Text = "Account Aging"
        TreeNode441.ImageIndex = 5
        TreeNode441.Name = "Node0"
        TreeNode441.SelectedImageIndex = 5
        TreeNode441.Text = "AR per Agent"
        TreeNode442.ImageIndex = 3
        TreeNode442.Name = "Node1"
        TreeNode442.SelectedImageKey = "FOLDER22.jpg"
        TreeNode442.Text = "Accounts"
        TreeNode443.ImageIndex = 5
        TreeNode443.Name = "Node0"
        TreeNode443.SelectedImageIndex = 5
        TreeNode443.Text = "Daily Sale"
        TreeNode444.ImageIndex = 5
        TreeNode444.Name = "Node1"
        TreeNode444.SelectedImageIndex = 5
        TreeNode444.Text = "Weekly Sale"
        TreeNode445.ImageIndex = 5
        TreeNode445.Name = "Node2"
        TreeNode445.SelectedImageIndex = 5
        TreeNode445.Text = "Monthly Sale"
        TreeNode446.ImageIndex = 3
        TreeNode446.Name = "Node8"
        TreeNode446.SelectedImageKey = "FOLDER22.jpg"
        TreeNode446.Text = "Sales"
        TreeNode447.ImageIndex = 5
        TreeNode447.Name = "Node3"
        TreeNode447.SelectedImageIndex = 5
        TreeNode447.Text = "Daily Delivery Remittance"
        TreeNode448.ImageIndex = 5
        TreeNode448.Name = "Node4"
        TreeNode448.SelectedImageIndex = 5
        TreeNode448.Text = "Weekly Delivery Remittance"
        TreeNode449.ImageIndex = 5
        TreeNode449.Name = "Node5"
        TreeNode449.SelectedImageIndex = 5
        TreeNode449.Text = "Monthly Delivery Remittance"
        TreeNode450.ImageIndex = 3
        TreeNode450.Name = "Node1"
        TreeNode450.SelectedImageIndex = 3
        TreeNode450.Text = "Delivery Remittance"
        TreeNode451.ImageIndex = 5
        TreeNode451.Name = "Node6"
        TreeNode451.SelectedImageIndex = 5
        TreeNode451.Text = "Daily Collection Remittance"
        TreeNode452.ImageIndex = 5
        TreeNode452.Name = "Node7"
        TreeNode452.SelectedImageIndex = 5
        TreeNode452.Text = "Weekly Collection Remittance"
        TreeNode453.ImageIndex = 5
        TreeNode453.Name = "Node8"
        TreeNode453.SelectedImageIndex = 5
        TreeNode453.Text = "Monthly Collection Remittance"
        TreeNode454.ImageIndex = 3
        TreeNode454.Name = "Node2"
        TreeNode454.SelectedImageIndex = 3
        TreeNode454.Text = "Collection Remitance"
        TreeNode455.ImageIndex = 3
        TreeNode455.Name = "Node0"
        TreeNode455.SelectedImageIndex = 3
        TreeNode455.Text = "Remittance"
        TreeNode456.ImageIndex = 5
        TreeNode456.Name = "Node1"
        TreeNode456.SelectedImageIndex = 5
        TreeNode456.Text = "Adjustment Per Agent"
        TreeNode457.ImageIndex = 5
        TreeNode457.Name = "Node0"
        TreeNode457.SelectedImageIndex = 5
        TreeNode457.Text = "Adjustment Summary Type"
        TreeNode458.ImageIndex = 5
        TreeNode458.Name = "Node2"
        TreeNode458.SelectedImageIndex = 5
        TreeNode458.Text = "Adjustment Summary"
        TreeNode459.ImageIndex = 5
        TreeNode459.Name = "Node0"
        TreeNode459.SelectedImageIndex = 5
        TreeNode459.Text = "Invoice Deduction Per Area"
        TreeNode460.ImageIndex = 3
        TreeNode460.Name = "Node0"
        TreeNode460.SelectedImageIndex = 3
        TreeNode460.Text = "Invoice Adjustments"
        TreeNode461.ImageIndex = 5
        TreeNode461.Name = "Node0"
        TreeNode461.SelectedImageIndex = 5
        TreeNode461.Text = "Reports"
        Me.Tree2.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode437, TreeNode442, TreeNode446, TreeNode455, TreeNode460, TreeNode461})
        Me.Tree2.SelectedImageIndex = 0
        Me.Tree2.Size = New System.Drawing.Size(75, 49)
        Me.Tree2.TabIndex = 4
        '
        'tree6
        '
        Me.tree6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tree6.HotTracking = True
        Me.tree6.ImageIndex = 0
        Me.tree6.ImageList = Me.ImageList1
        Me.tree6.Location = New System.Drawing.Point(169, 62)
        Me.tree6.Name = "tree6"
        TreeNode462.ImageIndex = 5
        TreeNode462.Name = "Node0"
        TreeNode462.SelectedImageIndex = 5
        TreeNode462.Text = "Purchase Order"
        TreeNode463.ImageIndex = 5
        TreeNode463.Name = "Node0"
        TreeNode463.SelectedImageIndex = 5
        TreeNode463.Text = "Replenishment"
        TreeNode464.ImageIndex = 5
        TreeNode464.Name = "Node0"
        TreeNode464.SelectedImageIndex = 5
        TreeNode464.Text = "Purchase Book Entry"
        TreeNode465.ImageIndex = 3
        TreeNode465.Name = "Node0"
        TreeNode465.SelectedImageIndex = 3
        TreeNode465.Text = "Transaction"
        TreeNode466.ImageIndex = 5
        TreeNode466.Name = "Node1"
        TreeNode466.SelectedImageIndex = 5
        TreeNode466.Text = "Product"
        TreeNode467.ImageIndex = 5
        TreeNode467.Name = "Node0"
        TreeNode467.SelectedImageIndex = 5
        TreeNode467.Text = "Supplier"
        TreeNode468.ImageKey = "item.jpg"
        TreeNode468.Name = "Node1"
        TreeNode468.SelectedImageIndex = 5
        TreeNode468.Text = "Terms"
        TreeNode469.ImageIndex = 3
        TreeNode469.Name = "Node0"
        TreeNode469.SelectedImageIndex = 3
        TreeNode469.Text = "Items"
        TreeNode470.ImageIndex = 5
        TreeNode470.Name = "Node0"
        TreeNode470.SelectedImageIndex = 5
        TreeNode470.Text = "Brand"
        TreeNode471.ImageIndex = 5
        TreeNode471.Name = "Node2"
        TreeNode471.SelectedImageIndex = 5
        TreeNode471.Text = "Category"
        TreeNode472.ImageIndex = 5
        TreeNode472.Name = "Node0"
        TreeNode472.SelectedImageIndex = 5
        TreeNode472.Text = "Unit"
        TreeNode473.ImageIndex = 3
        TreeNode473.Name = "Node2"
        TreeNode473.SelectedImageIndex = 3
        TreeNode473.Text = "Sub Items"
        TreeNode474.ImageIndex = 5
        TreeNode474.Name = "Node0"
        TreeNode474.SelectedImageIndex = 5
        TreeNode474.Text = "Posted Purchase Order"
        TreeNode475.ImageIndex = 5
        TreeNode475.Name = "Node1"
        TreeNode475.SelectedImageIndex = 5
        TreeNode475.Text = "Posted Purchase Book Entry"
        TreeNode476.ImageIndex = 5
        TreeNode476.Name = "Node2"
        TreeNode476.SelectedImageIndex = 5
        TreeNode476.Text = "Posted Pruchase Book Summary"
        TreeNode477.ImageIndex = 3
        TreeNode477.Name = "Node0"
        TreeNode477.SelectedImageIndex = 3
        TreeNode477.Text = "History"
        TreeNode478.ImageIndex = 5
        TreeNode478.Name = "Node1"
        TreeNode478.SelectedImageIndex = 5
        TreeNode478.Text = "Product Barcode"
        TreeNode478.ToolTipText = "Barcode"
        TreeNode479.ImageIndex = 5
        TreeNode479.Name = "Node2"
        TreeNode479.SelectedImageIndex = 5
        TreeNode479.Text = "Product Barcode & Price"
        TreeNode480.ImageIndex = 3
        TreeNode480.Name = "Node0"
        TreeNode480.SelectedImageIndex = 3
        TreeNode480.Text = "Report"
        TreeNode480.ToolTipText = "Report"
        Me.tree6.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode465, TreeNode469, TreeNode473, TreeNode477, TreeNode480})
        Me.tree6.SelectedImageIndex = 0
        Me.tree6.Size = New System.Drawing.Size(70, 49)
        Me.tree6.TabIndex = 11
        Me.tree6.Visible = False
        '
        'Tree4
        '
        Me.Tree4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree4.HotTracking = True
        Me.Tree4.ImageIndex = 0
        Me.Tree4.ImageList = Me.ImageList1
        Me.Tree4.Location = New System.Drawing.Point(7, 62)
        Me.Tree4.Name = "Tree4"
        TreeNode481.ImageIndex = 5
        TreeNode481.Name = "Node0"
        TreeNode481.SelectedImageIndex = 5
        TreeNode481.Text = "User"
        TreeNode482.ImageIndex = 5
        TreeNode482.Name = "Node3"
        TreeNode482.SelectedImageKey = "item.jpg"
        TreeNode482.Text = "Group Template"
        TreeNode483.ImageIndex = 5
        TreeNode483.Name = "Node0"
        TreeNode483.SelectedImageIndex = 5
        TreeNode483.Text = "Main Menus"
        TreeNode484.ImageIndex = 3
        TreeNode484.Name = "Node0"
        TreeNode484.SelectedImageKey = "FOLDER22.jpg"
        TreeNode484.Text = "Access Management"
        TreeNode485.ImageIndex = 5
        TreeNode485.Name = "Node1"
        TreeNode485.SelectedImageIndex = 5
        TreeNode485.Text = "Fix Data"
        TreeNode486.ImageIndex = 5
        TreeNode486.Name = "Node3"
        TreeNode486.SelectedImageIndex = 5
        TreeNode486.Text = "Transfer Data"
        TreeNode487.ImageIndex = 5
        TreeNode487.Name = "Node0"
        TreeNode487.SelectedImageIndex = 5
        TreeNode487.Text = "Manual Update"
        TreeNode488.ImageIndex = 3
        TreeNode488.Name = "Node0"
        TreeNode488.SelectedImageIndex = 3
        TreeNode488.Text = "Data Management"
        TreeNode489.ImageIndex = 5
        TreeNode489.Name = "Node1"
        TreeNode489.SelectedImageIndex = 5
        TreeNode489.Text = "Reference No"
        TreeNode490.ImageIndex = 5
        TreeNode490.Name = "Node0"
        TreeNode490.SelectedImageIndex = 5
        TreeNode490.Text = "Inventory Schedule"
        TreeNode491.ImageIndex = 5
        TreeNode491.Name = "Node0"
        TreeNode491.SelectedImageIndex = 5
        TreeNode491.Text = "Inventory Adjustment"
        TreeNode492.ImageIndex = 5
        TreeNode492.Name = "Node0"
        TreeNode492.SelectedImageIndex = 5
        TreeNode492.Text = "Company"
        TreeNode493.ImageIndex = 5
        TreeNode493.Name = "Node0"
        TreeNode493.SelectedImageIndex = 5
        TreeNode493.Text = "Product Password"
        TreeNode494.ImageKey = "item.jpg"
        TreeNode494.Name = "Node0"
        TreeNode494.SelectedImageIndex = 5
        TreeNode494.Text = "System Settings"
        TreeNode495.ImageIndex = 3
        TreeNode495.Name = "Node0"
        TreeNode495.SelectedImageIndex = 3
        TreeNode495.Text = "Setup"
        TreeNode496.ImageIndex = 5
        TreeNode496.Name = "Node1"
        TreeNode496.SelectedImageIndex = 5
        TreeNode496.Text = "DW Flat File"
        TreeNode497.ImageIndex = 5
        TreeNode497.Name = "Node2"
        TreeNode497.SelectedImageIndex = 5
        TreeNode497.Text = "DW CM Flat"
        TreeNode498.ImageIndex = 5
        TreeNode498.Name = "Node4"
        TreeNode498.SelectedImageIndex = 5
        TreeNode498.Text = "Per Agent"
        TreeNode499.ImageIndex = 5
        TreeNode499.Name = "Node5"
        TreeNode499.SelectedImageIndex = 5
        TreeNode499.Text = "Per SKU"
        TreeNode500.ImageIndex = 5
        TreeNode500.Name = "Node6"
        TreeNode500.SelectedImageIndex = 5
        TreeNode500.Text = "Per Supplier"
        TreeNode501.ImageIndex = 5
        TreeNode501.Name = "Node7"
        TreeNode501.SelectedImageIndex = 5
        TreeNode501.Text = "Per Company"
        TreeNode502.ImageIndex = 3
        TreeNode502.Name = "Node2"
        TreeNode502.SelectedImageIndex = 3
        TreeNode502.Text = "Sales"
        TreeNode503.ImageIndex = 3
        TreeNode503.Name = "Node1"
        TreeNode503.SelectedImageIndex = 3
        TreeNode503.Text = "Ware House"
        TreeNode504.ImageIndex = 5
        TreeNode504.Name = "Node0"
        TreeNode504.SelectedImageIndex = 5
        TreeNode504.Text = "Reports"
        TreeNode505.ImageIndex = 5
        TreeNode505.Name = "Node0"
        TreeNode505.SelectedImageIndex = 5
        TreeNode505.Text = "Report List"
        TreeNode506.ImageIndex = 3
        TreeNode506.Name = "Node0"
        TreeNode506.SelectedImageIndex = 3
        TreeNode506.Text = "Report Items"
        TreeNode507.ImageIndex = 5
        TreeNode507.Name = "Node1"
        TreeNode507.SelectedImageIndex = 5
        TreeNode507.Text = "Import Data"
        TreeNode508.ImageIndex = 5
        TreeNode508.Name = "Node0"
        TreeNode508.SelectedImageIndex = 5
        TreeNode508.Text = "Export Data"
        TreeNode509.ImageIndex = 5
        TreeNode509.Name = "Node0"
        TreeNode509.SelectedImageIndex = 5
        TreeNode509.Text = "Flat File"
        TreeNode510.ImageIndex = 3
        TreeNode510.Name = "Node1"
        TreeNode510.SelectedImageIndex = 3
        TreeNode510.Text = "Sales and Analysis"
        TreeNode511.ImageIndex = 3
        TreeNode511.Name = "Node0"
        TreeNode511.SelectedImageIndex = 3
        TreeNode511.Text = "Data Minnning"
        TreeNode512.ImageIndex = 5
        TreeNode512.Name = "Node1"
        TreeNode512.SelectedImageIndex = 5
        TreeNode512.Text = "Bulk Delete"
        TreeNode513.ImageIndex = 3
        TreeNode513.Name = "Node0"
        TreeNode513.SelectedImageIndex = 3
        TreeNode513.Text = "Special Module"
        Me.Tree4.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode484, TreeNode488, TreeNode495, TreeNode506, TreeNode511, TreeNode513})
        Me.Tree4.SelectedImageIndex = 0
        Me.Tree4.Size = New System.Drawing.Size(75, 49)
        Me.Tree4.TabIndex = 12
        Me.Tree4.Visible = False
        '
        'Tree3
        '
        Me.Tree3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree3.HotTracking = True
        Me.Tree3.ImageIndex = 0
        Me.Tree3.ImageList = Me.ImageList1
        Me.Tree3.Location = New System.Drawing.Point(169, 10)
        Me.Tree3.Name = "Tree3"
        TreeNode514.ImageIndex = 5
        TreeNode514.Name = "Node0"
        TreeNode514.SelectedImageIndex = 5
        TreeNode514.Text = "Product"
        TreeNode515.ImageIndex = 5
        TreeNode515.Name = "Node2"
        TreeNode515.SelectedImageKey = "item.jpg"
        TreeNode515.Text = "Customer"
        TreeNode516.ImageIndex = 5
        TreeNode516.Name = "Node1"
        TreeNode516.SelectedImageIndex = 5
        TreeNode516.Text = "Agent"
        TreeNode517.ImageIndex = 5
        TreeNode517.Name = "Node2"
        TreeNode517.SelectedImageIndex = 5
        TreeNode517.Text = "Driver"
        TreeNode518.ImageIndex = 3
        TreeNode518.Name = "Node0"
        TreeNode518.SelectedImageKey = "FOLDER22.jpg"
        TreeNode518.Text = "Items"
        TreeNode519.ImageIndex = 5
        TreeNode519.Name = "Node4"
        TreeNode519.SelectedImageIndex = 5
        TreeNode519.Text = "Brand"
        TreeNode520.ImageIndex = 5
        TreeNode520.Name = "Node5"
        TreeNode520.SelectedImageIndex = 5
        TreeNode520.Text = "Category"
        TreeNode521.ImageIndex = 5
        TreeNode521.Name = "Node6"
        TreeNode521.SelectedImageIndex = 5
        TreeNode521.Text = "Unit"
        TreeNode522.ImageIndex = 5
        TreeNode522.Name = "Node7"
        TreeNode522.SelectedImageIndex = 5
        TreeNode522.Text = "Area Code"
        TreeNode523.ImageIndex = 5
        TreeNode523.Name = "Node8"
        TreeNode523.SelectedImageIndex = 5
        TreeNode523.Text = "Channel"
        TreeNode524.ImageIndex = 5
        TreeNode524.Name = "Node0"
        TreeNode524.SelectedImageIndex = 5
        TreeNode524.Text = "Location"
        TreeNode525.ImageIndex = 3
        TreeNode525.Name = "Node3"
        TreeNode525.SelectedImageIndex = 3
        TreeNode525.Text = "Sub Item"
        TreeNode526.ImageIndex = 5
        TreeNode526.Name = "Node1"
        TreeNode526.SelectedImageIndex = 5
        TreeNode526.Text = "CIS"
        TreeNode527.ImageIndex = 3
        TreeNode527.Name = "Node0"
        TreeNode527.SelectedImageIndex = 3
        TreeNode527.Text = "Others"
        Me.Tree3.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode518, TreeNode525, TreeNode527})
        Me.Tree3.SelectedImageIndex = 0
        Me.Tree3.Size = New System.Drawing.Size(70, 46)
        Me.Tree3.TabIndex = 6
        '
        'Button7
        '
        Me.Button7.AutoEllipsis = True
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(0, 262)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(265, 45)
        Me.Button7.TabIndex = 14
        Me.Button7.Text = "A&ccounting"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button6
        '
        Me.Button6.AutoEllipsis = True
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Location = New System.Drawing.Point(0, 307)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(265, 45)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "P&urchasing"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.AutoEllipsis = True
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(0, 352)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(265, 45)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "&Warehouse and Billing"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.AutoEllipsis = True
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(0, 397)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(265, 45)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "&Planning"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(0, 442)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(265, 45)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "&Credit and Collection"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button8
        '
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Location = New System.Drawing.Point(0, 487)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(265, 45)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "Cashier"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button2
        '
        Me.Button2.AutoEllipsis = True
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(0, 532)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(265, 45)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Reports And Analysis"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(0, 577)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(265, 45)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&System Administrator"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 705)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.txtID)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DistiWare"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.txtID.ResumeLayout(False)
        Me.txtID.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
