-- RM.schema.sql: the database RM starts on (RM.db3 beside RM.exe).
--
-- Every table the program reads or writes, with the columns and defaults its code implies, and
-- the first rows it reads as single rows. One file holds both the station copy (Setup, SalesGrid,
-- the card-processor settings) and the shared tables, since dbpath defaults to this same RM.db3.
-- The build runs it through sqlite3 into a plain file; Form1_Load encrypts that file with the
-- program's password at the first start.
--
-- Tables the upgrade ladder builds are given here in the ladder's latest form (the DDL of the
-- step named on each), so Setup.DBver is '2.3581', the highest step the ladder knows: a fresh
-- file has no upgrade work to do. RepairDatabase still runs at every start.

-- ---------------------------------------------------------------------------------------------
-- Tables the upgrade ladder (Form1's ExecuteUpgradeDB pieces, Form1.DiscountPagingAndServiceCharge
-- to Form1.Upgrades2352To2358) and RepairDatabase (Form1.RepairDatabase) create or rebuild
-- ---------------------------------------------------------------------------------------------

-- Setup: step 2.356 (Form1.Upgrades235To2352, Form1.Upgrades2352To2358)
CREATE TABLE Setup (
  Pass text NOT NULL DEFAULT 0,
  CompanyName text NOT NULL DEFAULT 'Your Company Name Goes Here',
  CompanyPhone text NOT NULL DEFAULT '(000) 000-0000',
  CompanyAddress text NOT NULL DEFAULT 'Your Companys Address Goes Here',
  DatabasePath text NOT NULL DEFAULT 'none',
  ManagerPass text NOT NULL DEFAULT '123',
  register text NULL DEFAULT 1,
  location text NULL DEFAULT NY,
  Printer logical NOT NULL DEFAULT 1,
  CustInfo logical NOT NULL DEFAULT 1,
  Barcode integer NULL DEFAULT 13,
  endmsg text NOT NULL DEFAULT 'Thank you!',
  endmsg2 text NOT NULL DEFAULT 'Come Again!',
  endmsg3 text NOT NULL DEFAULT 'We appreciate your business!',
  curency text NOT NULL DEFAULT 'United States of America - Dollars - $',
  printeroff logical NOT NULL DEFAULT '0',
  logo text NOT NULL DEFAULT none,
  Drawer text NOT NULL DEFAULT none,
  CashDrawerString text NOT NULL DEFAULT none,
  BarcodeFont text NOT NULL DEFAULT '10/10/11/1/1/5160',
  tax1 text NOT NULL DEFAULT 'Tax',
  tax2 text NOT NULL DEFAULT none,
  InvNum integer NOT NULL DEFAULT 0,
  Language text NOT NULL DEFAULT English,
  CustNum integer NOT NULL DEFAULT 0,
  ReceiptPrinter text NULL DEFAULT none,
  ReportsPrinter text NULL DEFAULT none,
  BarcodePrinter text NULL DEFAULT none,
  KitchenPrinter text NOT NULL DEFAULT none,
  BarPrinter text NOT NULL DEFAULT none,
  bDayNote logical NOT NULL DEFAULT 0,
  bDayNoteDays integer NOT NULL DEFAULT 14,
  Ver text NOT NULL DEFAULT 2,
  HorizontalReceiptMargin integer NOT NULL DEFAULT 0,
  Decimals integer NOT NULL DEFAULT 2,
  PolePORT text NOT NULL DEFAULT none,
  PoleChars integer NOT NULL DEFAULT 20,
  CCProcessing text NOT NULL DEFAULT 'none',
  ScalePORT text NOT NULL DEFAULT 'none',
  AutoComplete logical NOT NULL DEFAULT 1,
  TaxCodependent logical NOT NULL DEFAULT 0,
  backup1 text NOT NULL DEFAULT 'C:\',
  ModemPort text NOT NULL DEFAULT 'none',
  ModemATCommand1 text NOT NULL DEFAULT 'none',
  ModemAtCommand2 text NOT NULL DEFAULT 'none',
  BlackListChecked text NOT NULL DEFAULT '1/1/11',
  NetworkingMode text NOT NULL DEFAULT 'Sqlite',
  DBHost text NOT NULL DEFAULT 'none',
  DBName text NOT NULL DEFAULT 'none',
  DBPort text NOT NULL DEFAULT 'none',
  DBUser text NOT NULL DEFAULT 'none',
  DBPassword text NOT NULL DEFAULT 'none',
  email text NOT NULL DEFAULT 'none',
  securityquestion text NOT NULL DEFAULT 'none',
  securityanswer text NOT NULL DEFAULT 'none',
  DBver text NOT NULL DEFAULT '2.341'
);

-- Setup6: step 2.357 (Form1.Upgrades2352To2358)
CREATE TABLE Setup6 (
  DateFormat text NOT NULL DEFAULT 'none',
  PostTaxInsertion logical NOT NULL DEFAULT 0,
  ReceiptFontName text NOT NULL DEFAULT 'none',
  ReceiptFontSize real NOT NULL DEFAULT '0',
  ReceiptLogo logical NOT NULL DEFAULT 0,
  ReceiptBarcode logical NOT NULL DEFAULT 0,
  ReceiptCustomerName logical NOT NULL DEFAULT 0,
  ReceiptCustomerAddress logical NOT NULL DEFAULT 0,
  ReceiptCustomerPhone logical NOT NULL DEFAULT 0,
  WaiterCopy logical NOT NULL DEFAULT 1,
  KitchenBarFontName text NOT NULL DEFAULT 'none',
  KitchenBarFontSize real NOT NULL DEFAULT '0',
  CompressReceipt logical NOT NULL DEFAULT 1
);

-- SalesGrid: step 2.347 (Form1.Upgrade2347)
CREATE TABLE SalesGrid (
  ItemNo integer primary key NOT NULL DEFAULT '0',
  Description text NULL DEFAULT 'none',
  ItemID text NULL DEFAULT 'none',
  Qty real NOT NULL DEFAULT '0',
  price real NOT NULL DEFAULT '0',
  tax real NOT NULL DEFAULT '0',
  tax2 real NOT NULL DEFAULT '0',
  Supply real NOT NULL DEFAULT '0',
  PrintTo text NULL DEFAULT ''
);

-- Inventory: step 2.356 (Form1.Upgrades235To2352)
CREATE TABLE Inventory (
  ItemID text NOT NULL DEFAULT 'none',
  ItemDescription text NOT NULL DEFAULT 'none',
  SupplyPrice real NOT NULL DEFAULT '0',
  DateSupplied datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Class text NOT NULL DEFAULT 'none',
  InvoicePath text NULL DEFAULT 'none',
  SupplierID text NULL DEFAULT 'none',
  Lsa logical NOT NULL DEFAULT '0',
  lsan real NOT NULL DEFAULT '0',
  markup real NOT NULL DEFAULT '0',
  comm real NOT NULL DEFAULT '0',
  Stock real NOT NULL DEFAULT '0',
  dtq logical NOT NULL DEFAULT 1,
  Weighed logical NOT NULL DEFAULT '0',
  AutomatedSale text NOT NULL DEFAULT 'none',
  PRIMARY KEY('ItemID')
);

-- Markup: step 2.347 (Form1.Upgrade2347)
CREATE TABLE Markup (
  Class text NOT NULL DEFAULT none,
  Tax real NOT NULL DEFAULT 0,
  Tax2 real NOT NULL DEFAULT 0,
  KitchenPrinter logical NOT NULL DEFAULT '0',
  BarPrinter logical NOT NULL DEFAULT '0',
  ReceiptPrinter logical NOT NULL DEFAULT '0',
  PRIMARY KEY('Class')
);

-- RecipeDeductions: step 2.357 (Form1.Upgrades2352To2358)
CREATE TABLE RecipeDeductions (
  MainItem text NOT NULL DEFAULT 'none',
  RecipeIngredient text NOT NULL DEFAULT 'none',
  Qty real NOT NULL DEFAULT '0'
);

-- [Cross]: step 2.337 (Form1.Upgrades2336To2337)
CREATE TABLE [Cross] (
  InvoiceID integer NOT NULL DEFAULT 0,
  LineID integer NOT NULL DEFAULT 0,
  ItemID text NOT NULL DEFAULT none,
  CustomerID integer NOT NULL DEFAULT 0,
  Supply real NOT NULL DEFAULT 0,
  Price real NOT NULL DEFAULT 0,
  Qty real NOT NULL DEFAULT 0,
  Tax real NOT NULL DEFAULT 0,
  Tax2 real NOT NULL DEFAULT 0,
  PRIMARY KEY('InvoiceID','LineID')
);

-- Customer: step 2.352 (Form1.Upgrades235To2352)
CREATE TABLE Customer (
  FName text NOT NULL DEFAULT 'none',
  LName text NOT NULL DEFAULT 'none',
  Home text NOT NULL DEFAULT 'none',
  SpecialsSent logical NOT NULL DEFAULT '0',
  CustomerID integer primary key NOT NULL DEFAULT '0',
  Address text NOT NULL DEFAULT 'none',
  MI text NOT NULL DEFAULT 'none',
  City text NOT NULL DEFAULT 'none',
  State text NOT NULL DEFAULT 'none',
  Zip text NOT NULL DEFAULT 'none',
  Country text NOT NULL DEFAULT 'none',
  cell text NOT NULL DEFAULT 'none',
  work text NOT NULL DEFAULT 'none',
  Birthdate text NOT NULL DEFAULT 'none',
  picture text NOT NULL DEFAULT 'none',
  email text NOT NULL DEFAULT 'none',
  comments text NOT NULL DEFAULT 'none',
  comment2 text NOT NULL DEFAULT 'none',
  comment3 text NOT NULL DEFAULT 'none',
  Carrier text NOT NULL DEFAULT 'none'
);

-- Employee: step 2.3481 (Form1.KitchenPrintingAndUpgrade23481)
CREATE TABLE Employee (
  EmpNumber text NOT NULL DEFAULT 'none',
  EmpFN text NOT NULL DEFAULT 'none',
  EmpLN text NOT NULL DEFAULT 'none',
  Hourly logical NOT NULL DEFAULT '0',
  Commision logical NOT NULL DEFAULT '0',
  Dednotes text NOT NULL DEFAULT 'none',
  Deduction1 real NOT NULL DEFAULT '0',
  Deduction2 real NOT NULL DEFAULT '0',
  Deduction3 real NOT NULL DEFAULT '0',
  Payrate real NOT NULL DEFAULT '0',
  EmpPass text NOT NULL DEFAULT 'none',
  Pass1 logical NOT NULL DEFAULT '0',
  Pass2 logical NOT NULL DEFAULT '0',
  Pass3 logical NOT NULL DEFAULT '0',
  Pass4 logical NOT NULL DEFAULT '0',
  Pass5 logical NOT NULL DEFAULT '0',
  Pass6 logical NOT NULL DEFAULT '0',
  Pass7 logical NOT NULL DEFAULT '0',
  Pass8 logical NOT NULL DEFAULT '0',
  Pass9 logical NOT NULL DEFAULT '0',
  Pass10 logical NOT NULL DEFAULT '0',
  Pass11 logical NOT NULL DEFAULT '0',
  Pass12 logical NOT NULL DEFAULT '0',
  Pass13 logical NOT NULL DEFAULT '0',
  Pass14 logical NOT NULL DEFAULT '0',
  Street text NOT NULL DEFAULT 'none',
  City text NOT NULL DEFAULT 'none',
  State text NOT NULL DEFAULT 'none',
  Zip text NOT NULL DEFAULT 'none',
  Home text NOT NULL DEFAULT 'none',
  Cell text NOT NULL DEFAULT 'none',
  Hire text NOT NULL DEFAULT 'none',
  Birth text NOT NULL DEFAULT 'none',
  email text NOT NULL DEFAULT 'none',
  comments text NOT NULL DEFAULT 'none',
  PRIMARY KEY('EmpNumber')
);

-- DeletedOrders: step RepairDatabase, 2.358 (Form1.RepairDatabase)
CREATE TABLE DeletedOrders (
  DT datetime NOT NULL DEFAULT current_timestamp,
  Employee text NOT NULL DEFAULT 'none',
  Table1 text NOT NULL DEFAULT 'none',
  Item text NOT NULL DEFAULT 'none',
  Reason text NOT NULL DEFAULT 'none'
);

-- CashBalance: step 2.357 (Form1.Upgrades2352To2358)
CREATE TABLE CashBalance (
  coin1 text NOT NULL DEFAULT '0',
  coin2 text NOT NULL DEFAULT '0',
  coin3 text NOT NULL DEFAULT '0',
  coin4 text NOT NULL DEFAULT '0',
  coin5 text NOT NULL DEFAULT '0',
  coin6 text NOT NULL DEFAULT '1',
  coin7 text NOT NULL DEFAULT '0',
  coin8 text NOT NULL DEFAULT '0',
  coin9 text NOT NULL DEFAULT '0',
  coin10 text NOT NULL DEFAULT '0',
  bill1 text NOT NULL DEFAULT '1',
  bill2 text NOT NULL DEFAULT '2',
  bill3 text NOT NULL DEFAULT '5',
  bill4 text NOT NULL DEFAULT '10',
  bill5 text NOT NULL DEFAULT '20',
  bill6 text NOT NULL DEFAULT '50',
  bill7 text NOT NULL DEFAULT '100',
  bill8 text NOT NULL DEFAULT '0',
  bill9 text NOT NULL DEFAULT '0',
  bill10 text NOT NULL DEFAULT '0',
  BalanceDate text NOT NULL DEFAULT '01/01/2001',
  BalanceAmount text NOT NULL DEFAULT '0.00'
);

-- CCTransactionLog: step 2.337 (Form1.Upgrades2336To2337)
CREATE TABLE CCTransactionLog (
  DT datetime NULL DEFAULT current_timestamp,
  Integration text NULL DEFAULT 'none',
  MerchantID text NULL DEFAULT 'none',
  UserID text NULL DEFAULT 'none',
  Amount text NULL DEFAULT 'none',
  Invoice text NULL DEFAULT 'none',
  Employee text NULL DEFAULT 'none',
  Last4Digits text NULL DEFAULT 'none',
  TransactionType text NULL DEFAULT 'none',
  PaymentType text NULL DEFAULT 'none',
  Approval text NULL DEFAULT 'none',
  ErrorCode text NULL DEFAULT 'none',
  ErrorMessage text NULL DEFAULT 'none'
);

-- AccountingTemp: step 2.344 (Form1.Upgrades2341To2344)
CREATE TABLE AccountingTemp (
  checkID text NULL DEFAULT 'none',
  date datetime NULL DEFAULT CURRENT_TIMESTAMP,
  payee text NULL DEFAULT 'none',
  cleared text NULL DEFAULT 'none',
  withdrawal real NULL DEFAULT '0',
  deposit real NULL DEFAULT '0',
  category text NULL DEFAULT 'none',
  description text NULL DEFAULT 'none',
  balance real NULL DEFAULT '0',
  IdentityColumn integer NOT NULL DEFAULT 0,
  AccountID text NULL DEFAULT 'none',
  TempPrimaryKey INTEGER PRIMARY KEY
);

-- AutomatedSales: step 2.356 (Form1.Upgrades235To2352)
CREATE TABLE AutomatedSales (
  SaleName text NOT NULL DEFAULT 'none',
  BuyQty real NOT NULL DEFAULT '0',
  GetPercentageOff real NOT NULL DEFAULT '0'
);

CREATE TABLE AutomatedSalesDate (
  SaleName text NOT NULL DEFAULT 'none',
  SaleDate text NOT NULL DEFAULT 'none'
);

CREATE TABLE AutomatedSalesTime (
  SaleName text NOT NULL DEFAULT 'none',
  SaleTime text NOT NULL DEFAULT 'none'
);

CREATE TABLE AutomatedSalesDay (
  SaleName text NOT NULL DEFAULT 'none',
  SaleDay text NOT NULL DEFAULT 'none'
);

-- QuickButtons: step 2.347 (Form1.Upgrade2347)
CREATE TABLE QuickButtons (
  ButtonPicture text NOT NULL DEFAULT none,
  ButtonName text NOT NULL DEFAULT none,
  SubMenu text NOT NULL DEFAULT none,
  ButtonOrder integer NULL DEFAULT 0,
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL
);

CREATE TABLE QuickSubMenuButtons (
  ButtonName text NOT NULL DEFAULT none,
  ButtonOrder integer NULL DEFAULT 0,
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL
);

-- emailSetup: step 2.352 (Form1.Upgrades235To2352)
CREATE TABLE emailSetup (
  email text NOT NULL DEFAULT 'none',
  server text NOT NULL DEFAULT 'none',
  port text NOT NULL DEFAULT 'none',
  username text NOT NULL DEFAULT 'none',
  password text NOT NULL DEFAULT 'none',
  ssl logical NOT NULL DEFAULT '0'
);

-- KYC: step 2.3581 (Form1.Upgrades2352To2358)
CREATE TABLE KYC (
  FirstName VARCHAR(100),
  LastName VARCHAR(100),
  CreatedDate DATE,
  ReportedDate DATE,
  BusinessName VARCHAR(150),
  Email VARCHAR(150) UNIQUE,
  PhoneNumber VARCHAR(20),
  NumberOfInvoices INT DEFAULT 0,
  FirstInvoiceDate DATE,
  LastInvoiceDate DATE
);

-- MerchantWare: step 2.3483 (Form1.KitchenPrintingAndUpgrade23481)
CREATE TABLE MerchantWare (
  SiteID text NOT NULL DEFAULT 'none',
  AccountName text NOT NULL DEFAULT 'none',
  ForcedDuplicates logical NOT NULL DEFAULT '0',
  Key1 text NOT NULL DEFAULT 'none',
  Genius logical NOT NULL DEFAULT '0',
  IPAddress text NOT NULL DEFAULT 'none',
  TerminalID text NOT NULL DEFAULT 'none',
  PRIMARY KEY('SiteID')
);

-- MercuryPay: step 2.342 (Form1.Upgrades2341To2344)
CREATE TABLE MercuryPay (
  UserID text NOT NULL DEFAULT 'none',
  Password text NOT NULL DEFAULT 'none',
  MerchantID text NOT NULL DEFAULT 'none',
  SecureDevice text NOT NULL DEFAULT 'none',
  PADType text NOT NULL DEFAULT 'none',
  COMPort text NOT NULL DEFAULT '0',
  NETePayHost text NOT NULL DEFAULT 'none',
  GIFTePayHost text NOT NULL DEFAULT 'none',
  ConnectTimeout text NOT NULL DEFAULT '5',
  RepsonseTimeout text NOT NULL DEFAULT '60',
  ShowDialogs logical NOT NULL DEFAULT '0',
  KeyedTransaction logical NOT NULL DEFAULT '0'
);

-- MercuryPay2: step 2.349 (Form1.Upgrades23483To2349)
CREATE TABLE MercuryPay2 (
  TerminalID text NOT NULL DEFAULT 'none',
  TerminalSerial text NOT NULL DEFAULT 'none',
  ApiKey text NOT NULL DEFAULT 'none',
  ApiPassword text NOT NULL DEFAULT 'none',
  PRIMARY KEY('TerminalID','TerminalSerial')
);

-- ---------------------------------------------------------------------------------------------
-- Tables no code creates: columns from the statements and readers that use them
-- ---------------------------------------------------------------------------------------------

-- Sales (Module1.FinishSale); Refunded is tested as "False", so it must not be NULL.
CREATE TABLE Invoice (
  InvoiceID integer primary key NOT NULL DEFAULT 0,
  Date datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Time datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  SalesPerson text NOT NULL DEFAULT 'none',
  Register text NOT NULL DEFAULT '1',
  LocationOrSource text NOT NULL DEFAULT 'none',
  Payment text NOT NULL DEFAULT 'none',
  MultiPayAmnts text NOT NULL DEFAULT '',
  Refunded logical NOT NULL DEFAULT 0
);

CREATE TABLE Refunds (
  Date datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Amount real NOT NULL DEFAULT 0,
  invoiceid integer NOT NULL DEFAULT 0
);

-- A supplier is also inserted with its supplierid alone.
CREATE TABLE Supplier (
  supplierid text NOT NULL DEFAULT 'none',
  supplierweb text NOT NULL DEFAULT 'none',
  supplierservice text NOT NULL DEFAULT 'none',
  Comments text NOT NULL DEFAULT 'none'
);

-- Open table orders (Form53); rows are deleted and renumbered by IdentityColumn.
CREATE TABLE TableGrid (
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  tablename text NOT NULL DEFAULT '',
  itemno integer NOT NULL DEFAULT 0,
  qty real NOT NULL DEFAULT 0,
  ItemID text NOT NULL DEFAULT '',
  waiter text NOT NULL DEFAULT 'none'
);

-- Empty in/out slots read as '' (Form26, Form20); Form26's Update writes a slot left blank as NULL.
CREATE TABLE TimeClock (
  empnumber text NOT NULL DEFAULT 'none',
  Date datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  in1 text NULL DEFAULT '',
  out1 text NULL DEFAULT '',
  in2 text NULL DEFAULT '',
  out2 text NULL DEFAULT '',
  in3 text NULL DEFAULT '',
  out3 text NULL DEFAULT ''
);

-- Kept report choices of Form25 (Customized Reports), read through OpenReports.
CREATE TABLE Reports (
  ReportName text NOT NULL DEFAULT 'none',
  GroupBy text NOT NULL DEFAULT 'Sale Line',
  SalesPerson text NOT NULL DEFAULT 'All',
  Register text NOT NULL DEFAULT 'All',
  Class text NOT NULL DEFAULT 'All',
  PRIMARY KEY('ReportName')
);

-- Column order matters: Form63 reads column 0 as the date and column 1 as the time.
CREATE TABLE WaitList (
  Date1 datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Time1 datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Name text NOT NULL DEFAULT 'none',
  Comments text NOT NULL DEFAULT 'none'
);

CREATE TABLE Appointments (
  FromTime text NOT NULL DEFAULT 'none',
  FromTime1 datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  ToTime text NOT NULL DEFAULT 'none',
  Date datetime NOT NULL DEFAULT CURRENT_TIMESTAMP,
  Name text NOT NULL DEFAULT 'none',
  phone text NOT NULL DEFAULT 'none',
  Comments text NOT NULL DEFAULT 'none',
  employee text NOT NULL DEFAULT 'none'
);

-- One row; 'none' gives the 9:00 AM - 5:00 PM day (Form22).
CREATE TABLE AppointmentsSetup (
  TimeFrom text NOT NULL DEFAULT 'none',
  TimeTo text NOT NULL DEFAULT 'none'
);

-- One row; table (t) and bar (b) names, 'none' = not used (Form52).
CREATE TABLE Floor (
  t1 text NOT NULL DEFAULT 'none',
  t2 text NOT NULL DEFAULT 'none',
  t3 text NOT NULL DEFAULT 'none',
  t4 text NOT NULL DEFAULT 'none',
  t5 text NOT NULL DEFAULT 'none',
  t6 text NOT NULL DEFAULT 'none',
  t7 text NOT NULL DEFAULT 'none',
  t8 text NOT NULL DEFAULT 'none',
  t9 text NOT NULL DEFAULT 'none',
  t10 text NOT NULL DEFAULT 'none',
  t11 text NOT NULL DEFAULT 'none',
  t12 text NOT NULL DEFAULT 'none',
  t13 text NOT NULL DEFAULT 'none',
  t14 text NOT NULL DEFAULT 'none',
  t15 text NOT NULL DEFAULT 'none',
  t16 text NOT NULL DEFAULT 'none',
  t17 text NOT NULL DEFAULT 'none',
  t18 text NOT NULL DEFAULT 'none',
  t19 text NOT NULL DEFAULT 'none',
  t20 text NOT NULL DEFAULT 'none',
  t21 text NOT NULL DEFAULT 'none',
  t22 text NOT NULL DEFAULT 'none',
  t23 text NOT NULL DEFAULT 'none',
  t24 text NOT NULL DEFAULT 'none',
  t25 text NOT NULL DEFAULT 'none',
  t26 text NOT NULL DEFAULT 'none',
  t27 text NOT NULL DEFAULT 'none',
  t28 text NOT NULL DEFAULT 'none',
  t29 text NOT NULL DEFAULT 'none',
  t30 text NOT NULL DEFAULT 'none',
  t31 text NOT NULL DEFAULT 'none',
  t32 text NOT NULL DEFAULT 'none',
  t33 text NOT NULL DEFAULT 'none',
  t34 text NOT NULL DEFAULT 'none',
  t35 text NOT NULL DEFAULT 'none',
  t36 text NOT NULL DEFAULT 'none',
  t37 text NOT NULL DEFAULT 'none',
  t38 text NOT NULL DEFAULT 'none',
  t39 text NOT NULL DEFAULT 'none',
  t40 text NOT NULL DEFAULT 'none',
  t41 text NOT NULL DEFAULT 'none',
  t42 text NOT NULL DEFAULT 'none',
  t43 text NOT NULL DEFAULT 'none',
  t44 text NOT NULL DEFAULT 'none',
  t45 text NOT NULL DEFAULT 'none',
  t46 text NOT NULL DEFAULT 'none',
  t47 text NOT NULL DEFAULT 'none',
  t48 text NOT NULL DEFAULT 'none',
  t49 text NOT NULL DEFAULT 'none',
  t50 text NOT NULL DEFAULT 'none',
  t51 text NOT NULL DEFAULT 'none',
  t52 text NOT NULL DEFAULT 'none',
  t53 text NOT NULL DEFAULT 'none',
  t54 text NOT NULL DEFAULT 'none',
  b1 text NOT NULL DEFAULT 'none',
  b2 text NOT NULL DEFAULT 'none',
  b3 text NOT NULL DEFAULT 'none',
  b4 text NOT NULL DEFAULT 'none',
  b5 text NOT NULL DEFAULT 'none',
  b6 text NOT NULL DEFAULT 'none',
  b7 text NOT NULL DEFAULT 'none',
  b8 text NOT NULL DEFAULT 'none',
  b9 text NOT NULL DEFAULT 'none',
  b10 text NOT NULL DEFAULT 'none',
  b11 text NOT NULL DEFAULT 'none',
  b12 text NOT NULL DEFAULT 'none',
  b13 text NOT NULL DEFAULT 'none'
);

-- Bank book (Form33); AccountingTemp is its working copy and keeps each row's IdentityColumn.
CREATE TABLE Accounting (
  checkID text NULL DEFAULT 'none',
  date datetime NULL DEFAULT CURRENT_TIMESTAMP,
  payee text NULL DEFAULT 'none',
  cleared text NULL DEFAULT 'none',
  withdrawal real NULL DEFAULT '0',
  deposit real NULL DEFAULT '0',
  category text NULL DEFAULT 'none',
  description text NULL DEFAULT 'none',
  balance real NULL DEFAULT '0',
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  AccountID text NULL DEFAULT 'none'
);

-- Coupons are looked up by upper(cpncode); the restriction tables hold the coupon name in cpncode.
CREATE TABLE Coupons (
  cpnname text NOT NULL DEFAULT 'none',
  cpncode text NOT NULL DEFAULT 'none',
  pricedscnt real NOT NULL DEFAULT 0,
  percentagedscnt real NOT NULL DEFAULT 0,
  brcdfntsize real NOT NULL DEFAULT 0,
  barcodeAlignment text NOT NULL DEFAULT 'none'
);

CREATE TABLE CouponLines (
  cpnname text NOT NULL DEFAULT 'none',
  [lineNo] integer NOT NULL DEFAULT 0,
  lntext text NOT NULL DEFAULT '',
  fntsize real NOT NULL DEFAULT 0,
  fntcolor text NOT NULL DEFAULT 'none',
  fntstyle text NOT NULL DEFAULT 'none',
  fnteffect text NOT NULL DEFAULT 'none',
  fntname text NOT NULL DEFAULT 'none',
  txtalignment text NOT NULL DEFAULT 'none',
  LineSpacing real NOT NULL DEFAULT 0
);

CREATE TABLE CouponClass (cpncode text NOT NULL DEFAULT 'none', Class text NOT NULL DEFAULT 'none');
CREATE TABLE CouponDate (cpncode text NOT NULL DEFAULT 'none', CpnDate text NOT NULL DEFAULT 'none');
CREATE TABLE CouponDay (cpncode text NOT NULL DEFAULT 'none', CpnDay text NOT NULL DEFAULT 'none');
CREATE TABLE CouponItem (cpncode text NOT NULL DEFAULT 'none', Item text NOT NULL DEFAULT 'none');
CREATE TABLE CouponTime (cpncode text NOT NULL DEFAULT 'none', cpntime text NOT NULL DEFAULT 'none');

CREATE TABLE Modifiers (
  Modifier text NOT NULL DEFAULT 'none',
  Menu text NOT NULL DEFAULT 'none'
);

-- Button layouts of older versions: filled by the import (Form23) and moved into QuickButtons
-- and QuickSubMenuButtons by step 2.347 / UpgradeToNewButtons.
CREATE TABLE Setup2 (
  Menu text NOT NULL DEFAULT 'none',
  Page integer NOT NULL DEFAULT 0,
  bp1 text NOT NULL DEFAULT 'none',
  bp2 text NOT NULL DEFAULT 'none',
  bp3 text NOT NULL DEFAULT 'none',
  bp4 text NOT NULL DEFAULT 'none',
  bp5 text NOT NULL DEFAULT 'none',
  bp6 text NOT NULL DEFAULT 'none',
  bp7 text NOT NULL DEFAULT 'none',
  bp8 text NOT NULL DEFAULT 'none',
  bp9 text NOT NULL DEFAULT 'none',
  bp10 text NOT NULL DEFAULT 'none',
  bp11 text NOT NULL DEFAULT 'none',
  bp12 text NOT NULL DEFAULT 'none',
  bp13 text NOT NULL DEFAULT 'none',
  bp14 text NOT NULL DEFAULT 'none',
  bp15 text NOT NULL DEFAULT 'none',
  bp16 text NOT NULL DEFAULT 'none',
  bp17 text NOT NULL DEFAULT 'none',
  Button1 text NOT NULL DEFAULT 'none',
  Button2 text NOT NULL DEFAULT 'none',
  Button3 text NOT NULL DEFAULT 'none',
  Button4 text NOT NULL DEFAULT 'none',
  Button5 text NOT NULL DEFAULT 'none',
  Button6 text NOT NULL DEFAULT 'none',
  Button7 text NOT NULL DEFAULT 'none',
  Button8 text NOT NULL DEFAULT 'none',
  Button9 text NOT NULL DEFAULT 'none',
  Button10 text NOT NULL DEFAULT 'none',
  Button11 text NOT NULL DEFAULT 'none',
  Button12 text NOT NULL DEFAULT 'none',
  Button13 text NOT NULL DEFAULT 'none',
  Button14 text NOT NULL DEFAULT 'none',
  Button15 text NOT NULL DEFAULT 'none',
  Button16 text NOT NULL DEFAULT 'none',
  Button17 text NOT NULL DEFAULT 'none'
);

CREATE TABLE Setup3 (
  Menu text NOT NULL DEFAULT 'none',
  Page integer NOT NULL DEFAULT 0,
  Bp1 text NOT NULL DEFAULT 'none',
  Bp2 text NOT NULL DEFAULT 'none',
  Bp3 text NOT NULL DEFAULT 'none',
  Bp4 text NOT NULL DEFAULT 'none',
  Bp5 text NOT NULL DEFAULT 'none',
  Bp6 text NOT NULL DEFAULT 'none',
  Bp7 text NOT NULL DEFAULT 'none',
  Bp8 text NOT NULL DEFAULT 'none',
  Bp9 text NOT NULL DEFAULT 'none',
  Bp10 text NOT NULL DEFAULT 'none',
  Bp11 text NOT NULL DEFAULT 'none',
  Bp12 text NOT NULL DEFAULT 'none',
  Bp13 text NOT NULL DEFAULT 'none',
  Bp14 text NOT NULL DEFAULT 'none',
  Bp15 text NOT NULL DEFAULT 'none',
  Bp16 text NOT NULL DEFAULT 'none'
);

CREATE TABLE Setup4 (
  Menu text NOT NULL DEFAULT 'none',
  Page integer NOT NULL DEFAULT 0,
  Button1 text NOT NULL DEFAULT 'none',
  Button2 text NOT NULL DEFAULT 'none',
  Button3 text NOT NULL DEFAULT 'none',
  Button4 text NOT NULL DEFAULT 'none',
  Button5 text NOT NULL DEFAULT 'none',
  Button6 text NOT NULL DEFAULT 'none',
  Button7 text NOT NULL DEFAULT 'none',
  Button8 text NOT NULL DEFAULT 'none',
  Button9 text NOT NULL DEFAULT 'none',
  Button10 text NOT NULL DEFAULT 'none',
  Button11 text NOT NULL DEFAULT 'none',
  Button12 text NOT NULL DEFAULT 'none',
  Button13 text NOT NULL DEFAULT 'none',
  Button14 text NOT NULL DEFAULT 'none',
  Button15 text NOT NULL DEFAULT 'none',
  Button16 text NOT NULL DEFAULT 'none',
  Button17 text NOT NULL DEFAULT 'none',
  Button18 text NOT NULL DEFAULT 'none',
  Button19 text NOT NULL DEFAULT 'none',
  Button20 text NOT NULL DEFAULT 'none',
  Button21 text NOT NULL DEFAULT 'none',
  Button22 text NOT NULL DEFAULT 'none',
  Button23 text NOT NULL DEFAULT 'none',
  Button24 text NOT NULL DEFAULT 'none'
);

CREATE TABLE Setup5 (
  Menu text NOT NULL DEFAULT 'none',
  Page integer NOT NULL DEFAULT 0,
  Bp17 text NOT NULL DEFAULT 'none',
  Bp18 text NOT NULL DEFAULT 'none',
  Bp19 text NOT NULL DEFAULT 'none',
  Bp20 text NOT NULL DEFAULT 'none',
  Bp21 text NOT NULL DEFAULT 'none',
  Bp22 text NOT NULL DEFAULT 'none',
  Bp23 text NOT NULL DEFAULT 'none',
  Bp24 text NOT NULL DEFAULT 'none'
);

CREATE TABLE SubMenuButtons (
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  button1 text NOT NULL DEFAULT 'none',
  button2 text NOT NULL DEFAULT 'none',
  button3 text NOT NULL DEFAULT 'none',
  button4 text NOT NULL DEFAULT 'none',
  button5 text NOT NULL DEFAULT 'none',
  button6 text NOT NULL DEFAULT 'none',
  button7 text NOT NULL DEFAULT 'none',
  button8 text NOT NULL DEFAULT 'none'
);

CREATE TABLE MainSubMenuButtons (
  IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL,
  button1 text NOT NULL DEFAULT 'none',
  button2 text NOT NULL DEFAULT 'none',
  button3 text NOT NULL DEFAULT 'none',
  button4 text NOT NULL DEFAULT 'none',
  button5 text NOT NULL DEFAULT 'none',
  button6 text NOT NULL DEFAULT 'none',
  button7 text NOT NULL DEFAULT 'none',
  button8 text NOT NULL DEFAULT 'none'
);

CREATE TABLE ModifierButtons (
  Button1 text NOT NULL DEFAULT 'none',
  Button2 text NOT NULL DEFAULT 'none',
  Button3 text NOT NULL DEFAULT 'none',
  Button4 text NOT NULL DEFAULT 'none',
  Button5 text NOT NULL DEFAULT 'none',
  Button6 text NOT NULL DEFAULT 'none',
  Button7 text NOT NULL DEFAULT 'none',
  Button8 text NOT NULL DEFAULT 'none',
  Button9 text NOT NULL DEFAULT 'none',
  Button10 text NOT NULL DEFAULT 'none'
);

-- Card-processor settings of this station, one row per account (XCHARGE, PCCharge, ChargeItPro).
CREATE TABLE XCharge (
  UserID text NOT NULL DEFAULT 'none',
  password text NOT NULL DEFAULT 'none',
  MerchantID text NOT NULL DEFAULT 'none',
  xcpath text NOT NULL DEFAULT 'none'
);

CREATE TABLE PCCharge (
  UserID text NOT NULL DEFAULT 'none',
  password text NOT NULL DEFAULT 'none',
  IPaddress text NOT NULL DEFAULT 'none',
  port text NOT NULL DEFAULT 'none',
  processor text NOT NULL DEFAULT 'none',
  MerchantNum text NOT NULL DEFAULT 'none',
  swipetimeout text NOT NULL DEFAULT 'none',
  usbdevice text NOT NULL DEFAULT 'none',
  activated text NOT NULL DEFAULT 'none'
);

CREATE TABLE ChargeItPro (
  UserID text NOT NULL DEFAULT 'none',
  password text NOT NULL DEFAULT 'none',
  Setup text NOT NULL DEFAULT 'none'
);

-- ---------------------------------------------------------------------------------------------
-- First rows
-- ---------------------------------------------------------------------------------------------

-- The unregistered copy: CompanyName is the placeholder Form1_Load knows and Pass is '0'.
-- DatabasePath 'none' makes the first start adopt this file as the shared one.
INSERT INTO Setup (CompanyName, Ver, DBver) VALUES ('Your Company''s Name Goes Here', '2.41', '2.3581');

-- Receipt fonts as Form60's "Restore Defaults" sets them.
INSERT INTO Setup6 (ReceiptFontName, ReceiptFontSize, KitchenBarFontName, KitchenBarFontSize) VALUES ('Arial', 8, 'Arial', 8);

-- The default (walk-in) customer, as RepairDatabase inserts it.
INSERT INTO Customer (CustomerID) VALUES (0);

INSERT INTO emailSetup (email) VALUES ('none');
INSERT INTO Floor DEFAULT VALUES;
INSERT INTO AppointmentsSetup DEFAULT VALUES;
-- The face values Form58 counts the drawer in: the ladder's defaults hold the bills and the dollar
-- coin; the cents go in here.
INSERT INTO CashBalance (coin1, coin2, coin3, coin4, coin5) VALUES ('0.01', '0.05', '0.10', '0.25', '0.50');
