-- Company-year file <CmpCode>\<YYYY-YY>.accdb (and Blank.accdb): an SQLite file read through stubs/OleDb.
-- Build with: sqlite3 <file>.accdb < Company.sql
-- Text columns compare without case, as Access does; dates are stored as text 'yyyy-MM-dd HH:mm:ss'.
-- Numbers are DOUBLE (REAL affinity): Mono.Data.Sqlite reads a column declared REAL as Single.

-- Accounts
CREATE TABLE AcMaster (
  Ac_ID INTEGER PRIMARY KEY,
  Account_Name TEXT COLLATE NOCASE,
  Under TEXT COLLATE NOCASE,
  Area TEXT COLLATE NOCASE,
  Opening_Balance DOUBLE,
  CRDR TEXT COLLATE NOCASE,
  Detailed_Address TEXT COLLATE NOCASE,
  Phone TEXT COLLATE NOCASE,
  Mobile TEXT COLLATE NOCASE,
  Credit_Limit_Days INTEGER,
  Credit_Limit_Amount DOUBLE,
  Department TEXT COLLATE NOCASE,
  ST_Reg_No TEXT COLLATE NOCASE,
  Photo BLOB
);
CREATE TABLE AcGroupMaster (Group_Name TEXT COLLATE NOCASE NOT NULL PRIMARY KEY, Under TEXT COLLATE NOCASE);
CREATE TABLE AcPrimaryGroup (PrimaryGroup TEXT COLLATE NOCASE);
CREATE TABLE AcMainGroupSetting (GroupName TEXT COLLATE NOCASE, RptName TEXT COLLATE NOCASE, CRDR TEXT COLLATE NOCASE);
CREATE TABLE AcRptSetting (ID INTEGER, RptName TEXT COLLATE NOCASE, GroupName TEXT COLLATE NOCASE, CRDR TEXT COLLATE NOCASE);
CREATE TABLE AcForTax (SrNo INTEGER, Ac_ID INTEGER, TrType TEXT COLLATE NOCASE);
CREATE TABLE AcMastSetting (ACType TEXT COLLATE NOCASE, IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE, IsVisible TEXT COLLATE NOCASE, AllowNull TEXT COLLATE NOCASE);
CREATE TABLE SystemAc (SrNo INTEGER, Account_For TEXT COLLATE NOCASE, Ac_ID INTEGER);
CREATE TABLE Ledger (
  EntryNo INTEGER, ManualNo TEXT COLLATE NOCASE, SrNo INTEGER, EntryType TEXT COLLATE NOCASE, EntryDate DATETIME,
  RefNo INTEGER, Ac_ID INTEGER, DR DOUBLE, CR DOUBLE, Narration TEXT COLLATE NOCASE, IsClere TEXT COLLATE NOCASE,
  TrascType TEXT COLLATE NOCASE
);
CREATE TABLE BankEntry (
  EntryNo INTEGER, ManualNo TEXT COLLATE NOCASE, SrNo INTEGER, EntryType TEXT COLLATE NOCASE, EntryDate DATETIME,
  RefNo INTEGER, Ac_ID INTEGER, Amount DOUBLE, TrascType TEXT COLLATE NOCASE, Narration TEXT COLLATE NOCASE
);
CREATE TABLE PettyCash (EntryNo INTEGER, EntryDate DATETIME, Particular TEXT COLLATE NOCASE, Amount DOUBLE);

-- Items and stock
CREATE TABLE ItemMast (
  ITEM_ID INTEGER PRIMARY KEY,
  Item_Code TEXT COLLATE NOCASE,
  Brand_Name TEXT COLLATE NOCASE,
  Item_Name TEXT COLLATE NOCASE,
  Item_Description TEXT COLLATE NOCASE,
  Item_Type TEXT COLLATE NOCASE,
  Company_Name TEXT COLLATE NOCASE,
  Packing_Size TEXT COLLATE NOCASE,
  Colour TEXT COLLATE NOCASE,
  ItemSize TEXT COLLATE NOCASE,
  ModelNo TEXT COLLATE NOCASE,
  Unit TEXT COLLATE NOCASE,
  MRP DOUBLE,
  Cash_Sale_Rate DOUBLE,
  Credit_Sale_Rate DOUBLE,
  WholeSale_Rate DOUBLE,
  Disc_in_Per DOUBLE,
  Vat_in_Per DOUBLE,
  Exp_in_Per DOUBLE,
  IGSTPer DOUBLE,
  MRK_BY TEXT COLLATE NOCASE,
  EntryType TEXT COLLATE NOCASE,
  Maintain_Stock TEXT COLLATE NOCASE,
  Exempted TEXT COLLATE NOCASE,
  Reorder_Level_Stock DOUBLE
);
CREATE TABLE ItemStock (
  SrNo INTEGER, TrEntryNo INTEGER, TrEntryType TEXT COLLATE NOCASE, SubTrNo INTEGER, SysBatchNo INTEGER, ITEM_ID INTEGER,
  TDate DATETIME, InWard DOUBLE, OutWard DOUBLE, Rate DOUBLE, Narration TEXT COLLATE NOCASE, Godown TEXT COLLATE NOCASE,
  Batch_No TEXT COLLATE NOCASE, ExpiryDate DATETIME
);
CREATE TABLE ItemTransfer (EntryNo INTEGER PRIMARY KEY, TransferDate DATETIME, FromGodown TEXT COLLATE NOCASE, ToGodown TEXT COLLATE NOCASE, Remark TEXT COLLATE NOCASE);
CREATE TABLE ItemTranferDetail (UENo INTEGER, EntryNo INTEGER, SrNo INTEGER, ITEM_ID INTEGER, BatchNo TEXT COLLATE NOCASE, ExpDate DATETIME, Qty DOUBLE, Rate DOUBLE, SysBatchNo INTEGER);
CREATE TABLE SeriesMast (SysBatchNo INTEGER);
CREATE TABLE BOM (ForItemID INTEGER, SrNo INTEGER, ItemID INTEGER, Qty DOUBLE);
CREATE TABLE BOM_Material (ForItemID INTEGER, SrNo INTEGER, Material TEXT COLLATE NOCASE, Qty DOUBLE, Rate DOUBLE, Amount DOUBLE);
CREATE TABLE ProdMast (
  ProdID INTEGER PRIMARY KEY, ProdDate DATETIME, Item_ID INTEGER, AssetCode INTEGER, Ac_ID INTEGER, StartTime DATETIME, EndTime DATETIME,
  TotalDuration INTEGER, ProduceQty DOUBLE, RejectedQty DOUBLE, FinalQty DOUBLE, Godown TEXT COLLATE NOCASE,
  RawMaterielAmt DOUBLE, CosumableAmt DOUBLE, ProdAmount DOUBLE
);
CREATE TABLE ProdDetail (UENO INTEGER, ProdID INTEGER, SrNo INTEGER, RowItem_ID INTEGER, ReqQty DOUBLE, AvailQty DOUBLE, AvgRate DOUBLE, Amount DOUBLE);
CREATE TABLE ProdMaterial (ProdID INTEGER, SrNo INTEGER, Material TEXT COLLATE NOCASE, Qty DOUBLE, Rate DOUBLE, Amount DOUBLE);
CREATE TABLE AssetMast (AssetCode INTEGER PRIMARY KEY, AssetName TEXT COLLATE NOCASE, AssetType TEXT COLLATE NOCASE, Description TEXT COLLATE NOCASE, Qty DOUBLE, Valuation DOUBLE);

-- Transactions
CREATE TABLE TransactionMast (
  UTNO INTEGER PRIMARY KEY, TNO INTEGER, RefNo TEXT COLLATE NOCASE, Tr_Type TEXT COLLATE NOCASE, TrDate DATETIME,
  OrderNo TEXT COLLATE NOCASE, OrderDate TEXT COLLATE NOCASE, DCNo TEXT COLLATE NOCASE, DCDate TEXT COLLATE NOCASE,
  Ac_ID INTEGER, Ac_Name TEXT COLLATE NOCASE, PartyCode TEXT COLLATE NOCASE, Party_Name TEXT COLLATE NOCASE,
  Godown TEXT COLLATE NOCASE, ItemType TEXT COLLATE NOCASE, SalesMan TEXT COLLATE NOCASE,
  TotalAmount DOUBLE, NetAmount DOUBLE, RoundOff DOUBLE, GrossAmount DOUBLE, AmountInText TEXT COLLATE NOCASE,
  Cash DOUBLE, BalanceCash DOUBLE, PartyAddress TEXT COLLATE NOCASE, Area TEXT COLLATE NOCASE, DisDocNo TEXT COLLATE NOCASE,
  DispathBy TEXT COLLATE NOCASE, Remark TEXT COLLATE NOCASE, TermsConditions TEXT COLLATE NOCASE,
  PaymentMode TEXT COLLATE NOCASE, PaymentType TEXT COLLATE NOCASE, TaxableAmt DOUBLE, TotalGstAmt DOUBLE
);
CREATE TABLE TransactionDetail (
  UENo INTEGER, UTNO INTEGER, SrNo INTEGER, ITEM_ID INTEGER, BatchNo TEXT COLLATE NOCASE, ExpDate DATETIME,
  Qty DOUBLE, Rate DOUBLE, MRP DOUBLE, Amount DOUBLE, FreeQty DOUBLE, DisPer DOUBLE, DisAmt DOUBLE, VATPer DOUBLE, VATAmt DOUBLE,
  IGSTPer DOUBLE, IGSTAmt DOUBLE, ExpPer DOUBLE, ExpAmt DOUBLE, Total DOUBLE, SysBatchNo INTEGER
);
CREATE TABLE TransactionTaxes (
  UENO INTEGER, SrNo INTEGER, Particular TEXT COLLATE NOCASE, ParticularOn TEXT COLLATE NOCASE, PM TEXT COLLATE NOCASE,
  Taxable DOUBLE, Per DOUBLE, Amount DOUBLE, UTNO INTEGER, TaxDIs TEXT COLLATE NOCASE
);
CREATE TABLE FixTaxes (
  UENO INTEGER, SrNo INTEGER, Particular TEXT COLLATE NOCASE, ParticularOn TEXT COLLATE NOCASE, PM TEXT COLLATE NOCASE,
  Per DOUBLE, Amount DOUBLE, TaxDIs TEXT COLLATE NOCASE, TaxDisFor TEXT COLLATE NOCASE, ItemType TEXT COLLATE NOCASE
);

-- Single-column lookup tables (FrmGenMast inserts with no column list)
CREATE TABLE AreaMast (Area TEXT COLLATE NOCASE);
CREATE TABLE BrandMast (BrandName TEXT COLLATE NOCASE);
CREATE TABLE CompanyNameMast (CompanyName TEXT COLLATE NOCASE);
CREATE TABLE GodownMast (Godown TEXT COLLATE NOCASE);
CREATE TABLE UnitMast (Unit TEXT COLLATE NOCASE);
CREATE TABLE AssetTypeMast (AssetType TEXT COLLATE NOCASE);
CREATE TABLE CustomerType (CustomerType TEXT COLLATE NOCASE);
CREATE TABLE ItemTypeMast (ItemType TEXT COLLATE NOCASE, IGSTRate DOUBLE, SGSTRate DOUBLE, CGSTRate DOUBLE, HSNCode TEXT COLLATE NOCASE);

-- Settings, messages and misc
CREATE TABLE ItemSetting (
  IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE,
  Visible_In_PO TEXT COLLATE NOCASE, Visible_In_PDC TEXT COLLATE NOCASE, Visible_In_PInv TEXT COLLATE NOCASE,
  Visible_In_SO TEXT COLLATE NOCASE, Visible_In_SDC TEXT COLLATE NOCASE, Visible_In_SInv TEXT COLLATE NOCASE,
  Visible_In_PSInv TEXT COLLATE NOCASE
);
CREATE TABLE ItemSettingPesticide (IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE, Visible_In_PSInv TEXT COLLATE NOCASE);
CREATE TABLE ItemMastSetting (IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE, IsVisible TEXT COLLATE NOCASE, AllowNull TEXT COLLATE NOCASE);
CREATE TABLE ItemMastSettingPestisize (IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE, IsVisible TEXT COLLATE NOCASE, AllowNull TEXT COLLATE NOCASE);
CREATE TABLE StockSetting (IndexNo INTEGER, FieldName TEXT COLLATE NOCASE, AlliesName TEXT COLLATE NOCASE, IsVisible TEXT COLLATE NOCASE, AllowNull TEXT COLLATE NOCASE);
CREATE TABLE ModuleSelection (ModuleName TEXT COLLATE NOCASE, IsRequired TEXT COLLATE NOCASE);
CREATE TABLE GenralSetting (ID INTEGER PRIMARY KEY, Terms TEXT COLLATE NOCASE, UseProfitAnalysis TEXT COLLATE NOCASE);
CREATE TABLE SMSApiSetting (
  ID INTEGER PRIMARY KEY, SMSApi TEXT COLLATE NOCASE, Sender_ID TEXT COLLATE NOCASE, User_ID TEXT COLLATE NOCASE,
  User_Pwd TEXT COLLATE NOCASE, SecurityKey TEXT COLLATE NOCASE, SMSAfterInvoice TEXT COLLATE NOCASE,
  SMSAfterReceipt TEXT COLLATE NOCASE, SMSForEWM TEXT COLLATE NOCASE, SMSForReminder TEXT COLLATE NOCASE,
  SMSForDayEnding TEXT COLLATE NOCASE
);
CREATE TABLE SMS_WH_SETTING (ObjName TEXT COLLATE NOCASE, MsgType TEXT COLLATE NOCASE, Message TEXT COLLATE NOCASE, IsReq INTEGER, PRIMARY KEY (ObjName, MsgType));
CREATE TABLE ReportPrintSetting (
  ID INTEGER PRIMARY KEY, SrNo INTEGER, SettingFor TEXT COLLATE NOCASE, ObjName TEXT COLLATE NOCASE, ObjType TEXT COLLATE NOCASE,
  Display TEXT COLLATE NOCASE, Location_Top INTEGER, Location_Left INTEGER, Size_Height INTEGER, Size_Width INTEGER,
  Obj_Caption TEXT COLLATE NOCASE, Obj_Align TEXT COLLATE NOCASE, Font_Name TEXT COLLATE NOCASE, Font_Size INTEGER,
  Font_Bold TEXT COLLATE NOCASE, Font_Italic TEXT COLLATE NOCASE
);
CREATE TABLE ReportHalfPrintSetting (
  ID INTEGER PRIMARY KEY, SrNo INTEGER, SettingFor TEXT COLLATE NOCASE, ObjName TEXT COLLATE NOCASE, ObjType TEXT COLLATE NOCASE,
  Display TEXT COLLATE NOCASE, Location_Top INTEGER, Location_Left INTEGER, Size_Height INTEGER, Size_Width INTEGER,
  Obj_Caption TEXT COLLATE NOCASE, Obj_Align TEXT COLLATE NOCASE, Font_Name TEXT COLLATE NOCASE, Font_Size INTEGER,
  Font_Bold TEXT COLLATE NOCASE, Font_Italic TEXT COLLATE NOCASE
);
CREATE TABLE ReportPrintingSettingNew (ObjName TEXT COLLATE NOCASE, ObjType TEXT COLLATE NOCASE, PrintA4 INTEGER, PrintA4Half INTEGER, ReceiptSize INTEGER, None INTEGER);
CREATE TABLE EWM (
  ID INTEGER PRIMARY KEY, EntryDate DATETIME, Ac_Id INTEGER, MobileNo TEXT COLLATE NOCASE, CustomerName TEXT COLLATE NOCASE,
  CustMobileNo TEXT COLLATE NOCASE, CustAddress TEXT COLLATE NOCASE, WorkDescription TEXT COLLATE NOCASE,
  AppointmentDate DATETIME, SMSDate DATETIME, Status TEXT COLLATE NOCASE
);
CREATE TABLE Reminder (
  ID INTEGER PRIMARY KEY, EntryDate DATETIME, ShortName TEXT COLLATE NOCASE, Description TEXT COLLATE NOCASE,
  ReminderDate DATETIME, ReminderMobile TEXT COLLATE NOCASE, SMSDate DATETIME
);

-- Saved queries
-- Remaining quantity of each batch in each godown, on its first inward row there: all InWard less all OutWard of the batch and godown.
CREATE VIEW SysBatchWiseStock AS
SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date,
  (SELECT Sum(InWard - OutWard) FROM ItemStock WHERE SysBatchNo = A.SysBatchNo AND Godown = A.Godown) AS Qty,
  A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo
FROM ItemStock AS A
WHERE A.SrNo = (SELECT Min(SrNo) FROM ItemStock WHERE SysBatchNo = A.SysBatchNo AND Godown = A.Godown AND InWard > 0)
  AND (SELECT Sum(InWard - OutWard) FROM ItemStock WHERE SysBatchNo = A.SysBatchNo AND Godown = A.Godown) > 0;

-- Signed balance (Dr positive) of every account: opening balance plus cleared ledger lines.
CREATE VIEW AcClBalQuery AS
SELECT A.Ac_ID,
  iif(A.CRDR = 'DR', ifnull(A.Opening_Balance, 0), -ifnull(A.Opening_Balance, 0))
  + ifnull((SELECT Sum(ifnull(DR, 0) - ifnull(CR, 0)) FROM Ledger WHERE Ac_ID = A.Ac_ID AND IsClere = 'YES'), 0) AS Balance
FROM AcMaster AS A;

CREATE VIEW Ac_ClosingBalanceQuery AS
SELECT Ac_ID, Balance AS TM FROM AcClBalQuery;

CREATE VIEW OutStandingQuery AS
SELECT A.Ac_ID, A.Account_Name, A.Mobile, A.Under, A.Credit_Limit_Days, B.Balance,
  (SELECT Max(EntryDate) FROM Ledger WHERE Ac_ID = A.Ac_ID) AS LastDate,
  CAST(julianday(date('now', 'localtime')) - julianday(date((SELECT Max(EntryDate) FROM Ledger WHERE Ac_ID = A.Ac_ID))) AS INTEGER) AS Days
FROM AcMaster AS A INNER JOIN AcClBalQuery AS B ON A.Ac_ID = B.Ac_ID;

CREATE VIEW LedgerQuery AS
SELECT L.*, A.Account_Name FROM Ledger AS L INNER JOIN AcMaster AS A ON L.Ac_ID = A.Ac_ID;

-- OppAcName: the first account on the other side (Dr for a Cr line, Cr for a Dr line) of the same voucher.
CREATE VIEW LedgerReportQuery AS
SELECT L.EntryNo, L.EntryDate, L.EntryType, L.RefNo, L.Narration, L.DR, L.CR, L.ManualNo, L.Ac_ID, L.IsClere, L.SrNo,
  A.Account_Name,
  ifnull((SELECT B.Account_Name FROM Ledger AS L2 INNER JOIN AcMaster AS B ON L2.Ac_ID = B.Ac_ID
          WHERE L2.EntryType = L.EntryType AND L2.RefNo = L.RefNo AND L2.Ac_ID <> L.Ac_ID
            AND iif(ifnull(L.DR, 0) > 0, ifnull(L2.CR, 0) > 0, ifnull(L2.DR, 0) > 0)
          ORDER BY L2.SrNo LIMIT 1), '') AS OppAcName
FROM Ledger AS L INNER JOIN AcMaster AS A ON L.Ac_ID = A.Ac_ID;

CREATE VIEW AcForTaxQuery AS
SELECT T.SrNo, T.Ac_ID, A.Account_Name, T.TrType FROM AcForTax AS T INNER JOIN AcMaster AS A ON T.Ac_ID = A.Ac_ID;

CREATE VIEW ClosingStockQuery AS
SELECT I.ITEM_ID AS Item_ID, I.Item_Code, I.Item_Name, I.Brand_Name, I.Item_Description, I.Item_Type, I.Company_Name,
  I.Packing_Size, I.Exempted, I.Maintain_Stock, I.Reorder_Level_Stock,
  ifnull((SELECT Sum(ifnull(InWard, 0) - ifnull(OutWard, 0)) FROM ItemStock WHERE ITEM_ID = I.ITEM_ID), 0) AS Stock
FROM ItemMast AS I;

-- Remaining stock of each item batch that carries an expiry date.
CREATE VIEW ExpiryStockQuery AS
SELECT A.ITEM_ID AS Item_ID, I.Item_Name, I.Item_Type, A.Batch_No, A.ExpiryDate,
  Sum(A.InWard) - ifnull((SELECT Sum(OutWard) FROM ItemStock WHERE ITEM_ID = A.ITEM_ID AND SysBatchNo = A.SysBatchNo), 0) AS Stock
FROM ItemStock AS A INNER JOIN ItemMast AS I ON A.ITEM_ID = I.ITEM_ID
WHERE A.InWard > 0 AND A.ExpiryDate IS NOT NULL
GROUP BY A.ITEM_ID, A.SysBatchNo;

CREATE VIEW StockQueryForMonthlySP AS
SELECT S.ITEM_ID AS Item_ID, S.TDate, S.InWard, S.OutWard, S.Batch_No, S.ExpiryDate, S.TrEntryType, S.TrEntryNo,
  T.Party_Name, T.TNO, T.TrDate
FROM ItemStock AS S LEFT JOIN TransactionMast AS T ON S.TrEntryNo = T.UTNO AND S.TrEntryType = T.Tr_Type;

-- One row per invoice line (no CompanyLogo column: the print forms add it).
CREATE VIEW TransactionPrintQuery AS
SELECT M.*, D.UENo, D.SrNo, D.ITEM_ID, D.BatchNo, D.ExpDate, D.Qty, D.Rate, D.MRP, D.Amount, D.FreeQty, D.DisPer, D.DisAmt,
  D.VATPer, D.VATAmt, D.IGSTPer, D.IGSTAmt, D.ExpPer, D.ExpAmt, D.Total, D.SysBatchNo,
  I.Item_Code, I.Item_Name, I.Brand_Name, I.Item_Description, I.Item_Type, I.Company_Name, I.Packing_Size, I.Colour,
  I.ItemSize, I.ModelNo, I.Unit, I.MRK_BY
FROM (TransactionMast AS M INNER JOIN TransactionDetail AS D ON M.UTNO = D.UTNO) INNER JOIN ItemMast AS I ON D.ITEM_ID = I.ITEM_ID;

-- One row per invoice and GST rate; Per and Amount are the half (CGST = SGST) rate and tax.
CREATE VIEW VatToPayRptQuery AS
SELECT M.UTNO, M.TrDate, M.TNO, M.RefNo, M.Tr_Type, M.Party_Name, M.Ac_ID,
  Sum(D.Amount) AS NetAmount, Sum(D.Total) AS GrossAmount, D.ExpPer AS Per, Sum(D.ExpAmt) AS Amount
FROM TransactionMast AS M INNER JOIN TransactionDetail AS D ON M.UTNO = D.UTNO
GROUP BY M.UTNO, D.ExpPer;

-- Rows the code needs
INSERT INTO AcPrimaryGroup (PrimaryGroup) VALUES
  ('Capital Account'), ('Loans (Liability)'), ('Current Liabilities'), ('Fixed Assets'), ('Current Assets'),
  ('Purchase Accounts'), ('Direct Expenses'), ('Sales Accounts'), ('Direct Incomes'), ('Indirect Expenses'), ('Indirect Incomes');

-- The report side of each primary group (FrmGroupMaster copies it into AcRptSetting for a new group).
INSERT INTO AcMainGroupSetting (GroupName, RptName, CRDR) VALUES
  ('Capital Account', 'Balance Sheet', 'CR'),
  ('Loans (Liability)', 'Balance Sheet', 'CR'),
  ('Current Liabilities', 'Balance Sheet', 'CR'),
  ('Fixed Assets', 'Balance Sheet', 'DR'),
  ('Current Assets', 'Balance Sheet', 'DR'),
  ('Purchase Accounts', 'Trading Account', 'DR'),
  ('Direct Expenses', 'Trading Account', 'DR'),
  ('Sales Accounts', 'Trading Account', 'CR'),
  ('Direct Incomes', 'Trading Account', 'CR'),
  ('Indirect Expenses', 'Profit and Loss Account', 'DR'),
  ('Indirect Incomes', 'Profit and Loss Account', 'CR');

-- The groups the code names, and the groups of the system accounts.
INSERT INTO AcGroupMaster (Group_Name, Under) VALUES
  ('Sundry Debtors', 'Current Assets'),
  ('Cash-in-hand', 'Current Assets'),
  ('Cash Account', 'Current Assets'),
  ('Bank Accounts', 'Current Assets'),
  ('Bank Account', 'Current Assets'),
  ('Sundry Creditors', 'Current Liabilities'),
  ('Duties & Taxes', 'Current Liabilities'),
  ('Employee Account', 'Current Liabilities'),
  ('Bank Loan Account', 'Loans (Liability)'),
  ('Unsecured Loan', 'Loans (Liability)'),
  ('Purchase Accounts', 'Purchase Accounts'),
  ('Direct Expenses', 'Direct Expenses'),
  ('Sales Accounts', 'Sales Accounts'),
  ('Indirect Expenses', 'Indirect Expenses'),
  ('Indirect Incomes', 'Indirect Incomes');

-- Each group on the report side of its primary group, as FrmGroupMaster saves it.
INSERT INTO AcRptSetting (ID, RptName, GroupName, CRDR)
SELECT G.rowid, S.RptName, G.Group_Name, S.CRDR
FROM AcGroupMaster AS G INNER JOIN AcMainGroupSetting AS S ON G.Under = S.GroupName ORDER BY G.rowid;

-- Ac_ID 3 is Cash (FrmDayEnd reads it by number).
INSERT INTO AcMaster (Ac_ID, Account_Name, Under, Area, Opening_Balance, CRDR, Detailed_Address, Phone, Mobile, Credit_Limit_Days, Credit_Limit_Amount, Department, ST_Reg_No) VALUES
  (1, 'Purchases Account', 'Purchase Accounts', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (2, 'Sales Account', 'Sales Accounts', '', 0, 'CR', '', '', '', 0, 0, '', ''),
  (3, 'Cash', 'Cash-in-hand', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (4, 'Other Expenses', 'Direct Expenses', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (5, 'GST Paid', 'Duties & Taxes', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (6, 'Discount Received', 'Indirect Incomes', '', 0, 'CR', '', '', '', 0, 0, '', ''),
  (7, 'Other Income', 'Indirect Incomes', '', 0, 'CR', '', '', '', 0, 0, '', ''),
  (8, 'GST Received', 'Duties & Taxes', '', 0, 'CR', '', '', '', 0, 0, '', ''),
  (9, 'Discount Given', 'Indirect Expenses', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (10, 'Round Off', 'Indirect Expenses', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (11, 'Misc. Expenses', 'Indirect Expenses', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (12, 'Bank', 'Bank Accounts', '', 0, 'DR', '', '', '', 0, 0, '', ''),
  (13, 'Interest Received', 'Indirect Incomes', '', 0, 'CR', '', '', '', 0, 0, '', '');

-- Row order is the role order of GetSystemAc; Account_For as FrmSystemAc labels it.
INSERT INTO SystemAc (SrNo, Account_For, Ac_ID) VALUES
  (1, 'Purchase A/c', 1), (2, 'Other Expences', 4), (3, 'VAT Paid', 5), (4, 'Discount Received', 6),
  (5, 'Cash A/c', 3), (6, 'Sale A/c', 2), (7, 'Other Income', 7), (8, 'VAT Received', 8),
  (9, 'Discount Give', 9), (10, 'Rond Off', 10), (11, 'Mis. Expences', 11), (12, 'Bank Account', 12),
  (13, 'Interest Received', 13);

INSERT INTO SeriesMast (SysBatchNo) VALUES (0);
INSERT INTO GenralSetting (ID, Terms, UseProfitAnalysis) VALUES (1, '', 'NO');
INSERT INTO SMSApiSetting (ID, SMSApi, Sender_ID, User_ID, User_Pwd, SecurityKey, SMSAfterInvoice, SMSAfterReceipt, SMSForEWM, SMSForReminder, SMSForDayEnding)
VALUES (1, '', '', '', '', '', 'NO', 'NO', 'NO', 'NO', 'NO');

INSERT INTO ModuleSelection (ModuleName, IsRequired) VALUES
  ('Purchase Order', 'YES'), ('Purchase Delivery Challan', 'YES'), ('Sale Order', 'YES'), ('Sale Delivery Challan', 'YES');

INSERT INTO GodownMast (Godown) VALUES ('MAIN');
INSERT INTO UnitMast (Unit) VALUES ('NOS'), ('KG');

-- Item grid of the sale/purchase forms: row i is grid column i (GlobalData.SetTransactionColumn).
INSERT INTO ItemSetting (IndexNo, FieldName, AlliesName, Visible_In_PO, Visible_In_PDC, Visible_In_PInv, Visible_In_SO, Visible_In_SDC, Visible_In_SInv, Visible_In_PSInv)
SELECT column1, column2, column3, column4, column4, column4, column4, column4, column4, column4 FROM (VALUES
  (0, 'SrNo', 'Sr.No', 'Y'), (1, 'ItemID', 'Item ID', 'Y'), (2, 'ItemCode', 'Item Code', 'Y'), (3, 'Brand', 'Brand', 'Y'),
  (4, 'ItemName', 'Item Name', 'Y'), (5, 'Desc', 'Description', 'Y'), (6, 'ItemType', 'Item Type', 'Y'),
  (7, 'Company', 'Company', 'Y'), (8, 'PackingSize', 'Packing Size', 'Y'), (9, 'Colour', 'Colour', 'Y'),
  (10, 'ItemSize', 'Size', 'Y'), (11, 'ModelNo', 'HSN Code', 'Y'), (12, 'BatchNo', 'Batch No', 'Y'),
  (13, 'ExpDate', 'Expiry Date', 'Y'), (14, 'Qty', 'Qty', 'Y'), (15, 'Unit', 'Unit', 'Y'), (16, 'Rate', 'Rate', 'Y'),
  (17, 'MRP', 'MRP', 'Y'), (18, 'Amount', 'Amount', 'Y'), (19, 'FreeQty', 'Free Qty', 'Y'), (20, 'DisPer', 'Dis %', 'Y'),
  (21, 'Discount', 'Discount', 'Y'), (22, 'VATPer', 'SGST %', 'Y'), (23, 'VAT', 'SGST', 'Y'), (24, 'ExpPer', 'CGST %', 'Y'),
  (25, 'Exp', 'CGST', 'Y'), (26, 'IGSTPer', 'IGST %', 'Y'), (27, 'IGST', 'IGST', 'Y'), (28, 'Total', 'Total', 'Y'),
  (29, 'UNO', 'UNO', 'N'), (30, 'SysBatchNo', 'Sys Batch No', 'N'));

INSERT INTO ItemSettingPesticide (IndexNo, FieldName, AlliesName, Visible_In_PSInv)
SELECT IndexNo, FieldName, AlliesName, Visible_In_PSInv FROM ItemSetting WHERE IndexNo <= 25;
INSERT INTO ItemSettingPesticide (IndexNo, FieldName, AlliesName, Visible_In_PSInv) VALUES
  (26, 'Total', 'Total', 'Y'), (27, 'UNO', 'UNO', 'N'), (28, 'SysBatchNo', 'Sys Batch No', 'N'),
  (29, 'MRK', 'Marketed By', 'Y'), (30, 'Pest', 'Pest', 'Y'), (31, 'Crop', 'Crop', 'Y');

-- Fields of the item master (FieldName = ItemMast column); row 0 is the key and is not listed for editing.
INSERT INTO ItemMastSetting (IndexNo, FieldName, AlliesName, IsVisible, AllowNull) VALUES
  (0, 'ITEM_ID', 'Item ID', 'Y', 'Y'), (1, 'Item_Code', 'Item Code', 'Y', 'Y'), (2, 'Item_Name', 'Item Name', 'Y', 'N'),
  (3, 'Brand_Name', 'Brand Name', 'Y', 'Y'), (4, 'Item_Description', 'Description', 'Y', 'Y'), (5, 'Item_Type', 'Item Type', 'Y', 'Y'),
  (6, 'Company_Name', 'Company Name', 'Y', 'Y'), (7, 'Packing_Size', 'Packing Size', 'Y', 'Y'), (8, 'Colour', 'Colour', 'Y', 'Y'),
  (9, 'ItemSize', 'Size', 'Y', 'Y'), (10, 'ModelNo', 'HSN Code', 'Y', 'Y'), (11, 'Unit', 'Unit', 'Y', 'Y'), (12, 'MRP', 'MRP', 'Y', 'Y'),
  (13, 'Cash_Sale_Rate', 'Cash Sale Rate', 'Y', 'Y'), (14, 'Credit_Sale_Rate', 'Credit Sale Rate', 'Y', 'Y'),
  (15, 'WholeSale_Rate', 'Wholesale Rate', 'Y', 'Y'), (16, 'Disc_in_Per', 'Discount %', 'Y', 'Y'), (17, 'Vat_in_Per', 'SGST %', 'Y', 'Y'),
  (18, 'Exp_in_Per', 'CGST %', 'Y', 'Y'), (19, 'IGSTPer', 'IGST %', 'Y', 'Y'), (20, 'Maintain_Stock', 'Maintain Stock', 'Y', 'Y'),
  (21, 'Exempted', 'Exempted', 'Y', 'Y'), (22, 'Reorder_Level_Stock', 'Reorder Level', 'Y', 'Y');
INSERT INTO ItemMastSettingPestisize SELECT * FROM ItemMastSetting;
INSERT INTO ItemMastSettingPestisize (IndexNo, FieldName, AlliesName, IsVisible, AllowNull) VALUES (23, 'MRK_BY', 'Marketed By', 'Y', 'Y');

-- Fields of the opening stock entered with an item (FieldName = ItemStock column).
INSERT INTO StockSetting (IndexNo, FieldName, AlliesName, IsVisible, AllowNull) VALUES
  (0, 'SrNo', 'Sr.No', 'Y', 'Y'), (1, 'Godown', 'Godown', 'Y', 'Y'), (2, 'Batch_No', 'Batch No', 'Y', 'Y'),
  (3, 'ExpiryDate', 'Expiry Date', 'Y', 'Y'), (4, 'InWard', 'Opening Qty', 'Y', 'Y'), (5, 'Rate', 'Rate', 'Y', 'Y');

-- Fields of the account master for each account type (FieldName = AcMaster column).
INSERT INTO AcMastSetting (ACType, IndexNo, FieldName, AlliesName, IsVisible, AllowNull)
SELECT T.column1, F.column1, F.column2, F.column3, 'Y', F.column4
FROM (VALUES ('GENRAL'), ('Customer'), ('Supplier'), ('Expense'), ('Bank'), ('Bank Loan'), ('Unsecured Loan'), ('Employee')) AS T,
  (VALUES (0, 'Ac_ID', 'Account ID', 'Y'), (1, 'Account_Name', 'Account Name', 'N'), (2, 'Under', 'Under Group', 'N'),
    (3, 'Area', 'Area', 'Y'), (4, 'Opening_Balance', 'Opening Balance', 'Y'), (5, 'CRDR', 'CR/DR', 'Y'),
    (6, 'Detailed_Address', 'Address', 'Y'), (7, 'Phone', 'Phone', 'Y'), (8, 'Mobile', 'Mobile', 'Y'),
    (9, 'Credit_Limit_Days', 'Credit Limit Days', 'Y'), (10, 'Credit_Limit_Amount', 'Credit Limit Amount', 'Y'),
    (11, 'Department', 'Department', 'Y'), (12, 'ST_Reg_No', 'GST No', 'Y'), (13, 'Photo', 'Photo', 'Y')) AS F
ORDER BY T.rowid, F.column1;

-- Half-page print layout (FrmPrintHalf, FrmPrintHalfSetting) for each document type of Admin > Print Setting >
-- Half Page Setting: every object of the layout where FrmPrintHalfSetting's designer draws it (twips = px * 15),
-- shown, with its caption, alignment and font. TxtRptTitle1's caption is the printed title: the document type.
INSERT INTO ReportHalfPrintSetting (SrNo, SettingFor, ObjName, ObjType, Display, Location_Top, Location_Left, Size_Height, Size_Width,
  Obj_Caption, Obj_Align, Font_Name, Font_Size, Font_Bold, Font_Italic)
SELECT O.column1, T.column1, O.column2, O.column3, 'Y', O.column4, O.column5, O.column6, O.column7,
  CASE O.column2 WHEN 'TxtRptTitle1' THEN T.column1 ELSE O.column8 END, O.column9, O.column10, O.column11, O.column12, 'N'
FROM (VALUES ('Purchase Order'), ('Purchase Delivery Challan'), ('Credit Purchase'), ('Cash Purchase'), ('Purchase Return'),
    ('Sale Order'), ('Sale Delivery Challan'), ('Quotation'), ('Cash Sale'), ('Credit Sale'), ('Sale Return')) AS T,
  (VALUES
    (1, 'HLine2', 'HLINE', 1725, 45, 15, 11025, '', '', '', 0, 'N'),
    (2, 'HLine1', 'HLINE', 1335, 45, 15, 11025, '', '', '', 0, 'N'),
    (3, 'CompanyLogo1', 'IMAGE', 75, 150, 1230, 2025, '', '', '', 0, 'N'),
    (4, 'TxtRptTitle1', 'Field', 1395, 150, 285, 10650, 'Report Heading', 'Center', 'Microsoft Sans Serif', 12, 'Y'),
    (5, 'TxtAdd31', 'Field', 1065, 2280, 240, 8595, 'Address Line 1', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (6, 'TxtAdd21', 'Field', 780, 2280, 240, 8595, 'Address Line 1', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (7, 'TxtAdd11', 'Field', 510, 2280, 240, 8595, 'Address Line 1', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (8, 'TxtFirmName1', 'Field', 75, 2265, 390, 8610, 'Company Name', 'Left', 'Microsoft Sans Serif', 16, 'Y'),
    (9, 'PartyCode1', 'Field', 15, 705, 225, 1200, 'Party Code', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (10, 'TxtCompanyName', 'TextBox', 750, 1875, 225, 885, 'Item Name', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (11, 'TxtFreeQty', 'TextBox', 720, 8055, 225, 570, 'Free Qty', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (12, 'TxtExpDate', 'TextBox', 735, 6645, 225, 465, 'ExpDate', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (13, 'TxtBatchNo', 'TextBox', 735, 6090, 225, 465, 'Batch No', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (14, 'TxtDate', 'TextBox', 420, 7050, 225, 1710, 'Date', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (15, 'InvNoVLine2', 'VLINE', 0, 8835, 720, 15, '', '', '', 0, 'N'),
    (16, 'InvNoVLine1', 'VLINE', 0, 6960, 720, 15, '', '', '', 0, 'N'),
    (17, 'InvNoHLine1', 'HLINE', 345, 6960, 15, 4050, '', '', '', 0, 'N'),
    (18, 'HLine3', 'HLINE', 705, 45, 15, 11025, '', '', '', 0, 'N'),
    (19, 'TxtTotal', 'TextBox', 750, 9465, 225, 465, 'Total', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (20, 'TxtExp', 'TextBox', 750, 5025, 225, 465, 'Exp', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (21, 'TxtVATPer', 'TextBox', 750, 3465, 225, 465, 'VAT', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (22, 'TxtExpPer', 'TextBox', 750, 4470, 225, 465, 'Exp', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (23, 'TxtVAT', 'TextBox', 750, 4020, 225, 465, 'VAT', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (24, 'TxtDis', 'TextBox', 750, 2850, 225, 465, 'Dis', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (25, 'TxtDisPer', 'TextBox', 750, 2295, 225, 465, 'Dis', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (26, 'TxtAmount', 'TextBox', 750, 10020, 225, 825, 'Amount', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (27, 'TxtRate', 'TextBox', 750, 8760, 225, 615, 'Rate', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (28, 'TxtUnit', 'TextBox', 750, 7200, 225, 570, 'Unit', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (29, 'TxtQty', 'TextBox', 750, 5535, 225, 465, 'Qty', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (30, 'TxtItemName', 'TextBox', 750, 960, 225, 4560, 'Item Name', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (31, 'TxtSrNo', 'TextBox', 750, 135, 225, 765, 'Sr. No', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (32, 'PartyAddress1', 'Field', 285, 135, 390, 6690, 'Party Name', 'Left', 'Microsoft Sans Serif', 8, 'N'),
    (33, 'PartyName1', 'Field', 30, 1950, 225, 4860, 'Party Name', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (34, 'TxtTo', 'TextBox', 30, 135, 225, 480, 'To,', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (35, 'TrDate1', 'Field', 420, 8985, 225, 1935, '    /      /', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (36, 'TNO1', 'Field', 90, 8985, 225, 1185, '0', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (37, 'TxtTNO', 'TextBox', 90, 7050, 225, 1710, 'Inv. No', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (38, 'FreeQty1', 'Field', 75, 8055, 225, 570, '10', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (39, 'CompanyName1', 'Field', 90, 1875, 225, 885, 'ABC', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (40, 'ExpDate1', 'Field', 75, 6645, 225, 465, 'ExpDate', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (41, 'BatchNo1', 'Field', 90, 6090, 225, 465, 'BatchNo', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (42, 'HLine4', 'HLINE', 30, 45, 15, 11025, '', '', '', 0, 'N'),
    (43, 'Total1', 'Field', 90, 9465, 225, 465, 'Total', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (44, 'ExpAmt1', 'Field', 90, 5025, 225, 465, 'Exp', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (45, 'VatPer1', 'Field', 90, 3405, 225, 465, 'VAT', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (46, 'ExpPer1', 'Field', 90, 4470, 225, 465, 'Exp', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (47, 'VATAmt1', 'Field', 90, 3915, 225, 465, 'VAT', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (48, 'DisAmt1', 'Field', 90, 2850, 225, 465, 'Dis', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (49, 'DisPer1', 'Field', 90, 2295, 225, 465, 'Dis', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (50, 'Amount1', 'Field', 90, 10020, 225, 825, '100', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (51, 'Rate1', 'Field', 90, 8760, 225, 615, '10', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (52, 'Unit1', 'Field', 90, 7200, 225, 570, 'Nos', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (53, 'Qty1', 'Field', 90, 5535, 225, 465, '10', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (54, 'ItemName1', 'Field', 90, 960, 225, 4560, 'ABC', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (55, 'SrNo1', 'Field', 90, 105, 225, 765, '1', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (56, 'ITemsVLine12', 'VLINE', 2475, 9435, 675, 15, '', '', '', 0, 'N'),
    (57, 'ItemsVLine11', 'VLINE', 2475, 8265, 675, 15, '', '', '', 0, 'N'),
    (58, 'ItemsVLine10', 'VLINE', 2475, 8190, 675, 15, '', '', '', 0, 'N'),
    (59, 'ItemsVLine9', 'VLINE', 2475, 7305, 675, 15, '', '', '', 0, 'N'),
    (60, 'ItemsVLine8', 'VLINE', 2475, 6345, 675, 15, '', '', '', 0, 'N'),
    (61, 'ItemsVLine7', 'VLINE', 2475, 6150, 675, 15, '', '', '', 0, 'N'),
    (62, 'ItemsVLine6', 'VLINE', 2475, 5430, 675, 15, '', '', '', 0, 'N'),
    (63, 'ItemsVLine5', 'VLINE', 2475, 4710, 675, 15, '', '', '', 0, 'N'),
    (64, 'ItemsVLine4', 'VLINE', 2475, 3975, 675, 15, '', '', '', 0, 'N'),
    (65, 'ItemsVLine3', 'VLINE', 2475, 3255, 675, 15, '', '', '', 0, 'N'),
    (66, 'ItemsVLine2', 'VLINE', 2475, 2505, 675, 15, '', '', '', 0, 'N'),
    (67, 'ItemsVLine1', 'VLINE', 2475, 915, 675, 15, '', '', '', 0, 'N'),
    (68, 'HLine7', 'HLINE', 2535, 45, 15, 11025, '', '', '', 0, 'N'),
    (69, 'HLine6', 'HLINE', 2250, 45, 15, 11025, '', '', '', 0, 'N'),
    (70, 'HLine5', 'HLINE', 45, 45, 15, 11025, '', '', '', 0, 'N'),
    (71, 'TxtAuthorisedSign', 'TextBox', 3240, 8055, 225, 2580, '(Authorised Signature)', 'Center', 'Microsoft Sans Serif', 10, 'N'),
    (72, 'TxtForSign1', 'Field', 2565, 7725, 300, 3120, 'For, Sign', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (73, 'TxtDeclearation1', 'Field', 2550, 105, 930, 7485, 'Decalration', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (74, 'AmountInText1', 'Field', 2280, 1575, 225, 9420, 'Zero Only', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (75, 'TxtAmountInWord', 'TextBox', 2280, 120, 225, 1875, 'Amount In Words', 'Left', 'Arial', 8, 'Y'),
    (76, 'Cash1', 'Field', 1965, 4815, 225, 1770, '0.00', 'Right', 'Microsoft Sans Serif', 10, 'N'),
    (77, 'TxtCashReceived', 'TextBox', 1695, 4815, 225, 1770, 'Cash Received', 'Right', 'Microsoft Sans Serif', 10, 'Y'),
    (78, 'TermsConditions1', 'Field', 1200, 135, 930, 4530, 'Your Terms and Conditions', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (79, 'TxtTermsCondi', 'TextBox', 930, 135, 225, 3000, 'Terms and Conditions:', 'Left', 'Microsoft Sans Serif', 10, 'Y'),
    (80, 'TxtLicenNo1', 'Field', 360, 135, 600, 6435, 'Your Licen Nos', 'Left', 'Microsoft Sans Serif', 10, 'N'),
    (81, 'TxtLicenNos', 'TextBox', 75, 135, 225, 3000, 'Licen Nos:', 'Left', 'Microsoft Sans Serif', 10, 'Y')) AS O
ORDER BY T.rowid, O.column1;
