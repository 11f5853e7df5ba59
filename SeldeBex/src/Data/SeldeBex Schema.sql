-- SeldeBex database schema (SQLite dialect). The build makes "SeldeBex Database.sid" from this
-- script with sqlite3; New_DataBase makes a new database from it and NewUpdateDB adds to an older
-- database the tables and columns it lacks. Jet types as the OleDb stand-in reads them back:
-- INTEGER PRIMARY KEY AUTOINCREMENT = AutoNumber, INT = Long, DOUBLE = Double, CURRENCY = Currency
-- (Decimal), YESNO = Yes/No (-1/0, Boolean), DATETIME = Date/Time ('yyyy-MM-dd HH:mm:ss'),
-- TEXT COLLATE NOCASE = Text/Memo (compared without regard to case, as Jet does).

CREATE TABLE [tbUsers] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [UserName] TEXT COLLATE NOCASE,
  [PassWord] TEXT COLLATE NOCASE,
  [FullName] TEXT COLLATE NOCASE,
  [Email] TEXT COLLATE NOCASE,
  [Restrictions] TEXT COLLATE NOCASE,
  [EPoS Password] TEXT COLLATE NOCASE,
  [EPoS Restrictions] TEXT COLLATE NOCASE);

CREATE TABLE [tbMessaging] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [From User] TEXT COLLATE NOCASE,
  [To User] TEXT COLLATE NOCASE,
  [Subject] TEXT COLLATE NOCASE,
  [Message] TEXT COLLATE NOCASE);

CREATE TABLE [tbHouseKeeping] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Company Name] TEXT COLLATE NOCASE,
  [Company Address1] TEXT COLLATE NOCASE,
  [Company Address2] TEXT COLLATE NOCASE,
  [Company Address3] TEXT COLLATE NOCASE,
  [Company Address4] TEXT COLLATE NOCASE,
  [Company Address5] TEXT COLLATE NOCASE,
  [Company Phone] TEXT COLLATE NOCASE,
  [Company Fax] TEXT COLLATE NOCASE,
  [Company URL] TEXT COLLATE NOCASE,
  [Company Number] TEXT COLLATE NOCASE,
  [Company VAT] TEXT COLLATE NOCASE,
  [Company Email] TEXT COLLATE NOCASE,
  [Next Quote Number] INT DEFAULT 0,
  [Next Invoice Number] INT DEFAULT 0,
  [Next PO Number] INT DEFAULT 0,
  [Next RMA Number] INT DEFAULT 0,
  [Next Fault Number] INT DEFAULT 0,
  [Next Job Number] INT DEFAULT 0,
  [Display In Stock Items] YESNO DEFAULT 0,
  [Header Bitmap] TEXT COLLATE NOCASE,
  [Header Width] INT DEFAULT 0,
  [Header Height] INT DEFAULT 0,
  [Band Name] TEXT COLLATE NOCASE,
  [Band Name2] TEXT COLLATE NOCASE,
  [Band Name3] TEXT COLLATE NOCASE,
  [Country] TEXT COLLATE NOCASE,
  [Rate 1] DOUBLE DEFAULT 0,
  [Rate 2] DOUBLE DEFAULT 0,
  [Rate 3] DOUBLE DEFAULT 0,
  [Rate 1 Name] TEXT COLLATE NOCASE,
  [Rate 2 Name] TEXT COLLATE NOCASE,
  [Rate 3 Name] TEXT COLLATE NOCASE,
  [SetCredLim] CURRENCY DEFAULT 0,
  [SetCredDays] INT DEFAULT 0,
  [SMTP] TEXT COLLATE NOCASE,
  [SMTP Port] INT DEFAULT 0,
  [SMTP Auth] YESNO DEFAULT 0,
  [SMTP Username] TEXT COLLATE NOCASE,
  [SMTP Password] TEXT COLLATE NOCASE,
  [SMTP SSLEncrypt] TEXT COLLATE NOCASE,
  [Reg Name] TEXT COLLATE NOCASE,
  [US State] TEXT COLLATE NOCASE,
  [User Title 1] TEXT COLLATE NOCASE,
  [User Title 2] TEXT COLLATE NOCASE,
  [User Title 3] TEXT COLLATE NOCASE,
  [User Title 4] TEXT COLLATE NOCASE,
  [User Title 5] TEXT COLLATE NOCASE,
  [User Title 6] TEXT COLLATE NOCASE,
  [User Title 7] TEXT COLLATE NOCASE,
  [Inv Prefix] TEXT COLLATE NOCASE,
  [Weight Type] TEXT COLLATE NOCASE,
  [Invoice Text] TEXT COLLATE NOCASE,
  [BCTopMargin] INT DEFAULT 0,
  [BCLeftMargin] INT DEFAULT 0);

CREATE TABLE [tbContacts] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Account Number] TEXT COLLATE NOCASE,
  [Contact Type] TEXT COLLATE NOCASE,
  [Company Name] TEXT COLLATE NOCASE,
  [Contact Name] TEXT COLLATE NOCASE,
  [Invoice Address] TEXT COLLATE NOCASE,
  [Invoice PostCode] TEXT COLLATE NOCASE,
  [Delivery Address] TEXT COLLATE NOCASE,
  [Delivery PostCode] TEXT COLLATE NOCASE,
  [Delivery Company Name] TEXT COLLATE NOCASE,
  [Delivery Contact Name] TEXT COLLATE NOCASE,
  [Delivery Telephone] TEXT COLLATE NOCASE,
  [Delivery Email Address] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Mobile] TEXT COLLATE NOCASE,
  [Contact Direct Line] TEXT COLLATE NOCASE,
  [Email Address] TEXT COLLATE NOCASE,
  [Web Address] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [SellNum] INT DEFAULT 0,
  [PIN] TEXT COLLATE NOCASE,
  [Contact Source] TEXT COLLATE NOCASE,
  [On Stop] YESNO DEFAULT 0,
  [Mail Shot] YESNO DEFAULT 0,
  [TAX RATE 1] YESNO DEFAULT 0,
  [TAX RATE 2] YESNO DEFAULT 0,
  [TAX RATE 3] YESNO DEFAULT 0,
  [TAX Exempt] YESNO DEFAULT 0,
  [Popup Notes] YESNO DEFAULT 0,
  [First Contact] DATETIME,
  [Credit Limit] CURRENCY DEFAULT 0,
  [User Info 1] TEXT COLLATE NOCASE,
  [User Info 2] TEXT COLLATE NOCASE,
  [User Info 3] TEXT COLLATE NOCASE,
  [User Info 4] TEXT COLLATE NOCASE,
  [User Info 5] TEXT COLLATE NOCASE,
  [User Info 6] TEXT COLLATE NOCASE,
  [User Info 7] YESNO DEFAULT 0,
  [Country] TEXT COLLATE NOCASE,
  [Our Account Number] TEXT COLLATE NOCASE,
  [Employee] YESNO DEFAULT 0);

CREATE TABLE [tbExtraContacts] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [ContactId] INT DEFAULT 0,
  [Contact Name] TEXT COLLATE NOCASE,
  [Position] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE);

CREATE TABLE [tbContactSource] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Source] TEXT COLLATE NOCASE);

CREATE TABLE [tbCategories] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Description] TEXT COLLATE NOCASE);

CREATE TABLE [tbManufacturer] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Manufacturer] TEXT COLLATE NOCASE);

CREATE TABLE [tbPaymentMethod] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Method] TEXT COLLATE NOCASE);

CREATE TABLE [tbQuote] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Quote Number] INT DEFAULT 0,
  [Company Name] TEXT COLLATE NOCASE,
  [Account Number] TEXT COLLATE NOCASE,
  [Document Date] DATETIME,
  [Sell] CURRENCY DEFAULT 0,
  [Inc Sell] CURRENCY DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [Inc Cost] CURRENCY DEFAULT 0,
  [Printed] YESNO DEFAULT 0,
  [Invoiced] YESNO DEFAULT 0,
  [Creator] TEXT COLLATE NOCASE,
  [Customer PO Number] TEXT COLLATE NOCASE,
  [To Where] TEXT COLLATE NOCASE,
  [Mailing Address] TEXT COLLATE NOCASE,
  [Mailing PostCode] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [ContactId] INT DEFAULT 0,
  [SellNum] INT DEFAULT 0,
  [Quote Text] TEXT COLLATE NOCASE,
  [Status] INT DEFAULT 0);

CREATE TABLE [tbQuotePart] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [DocumentId] INT DEFAULT 0,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Quantity] INT DEFAULT 0,
  [Location] TEXT COLLATE NOCASE,
  [Cost] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [VAT Percent] DOUBLE DEFAULT 0,
  [Weight] DOUBLE DEFAULT 0);

CREATE TABLE [tbQuoteTemplate] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Template Name] TEXT COLLATE NOCASE,
  [Cost] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [Inc Sell] CURRENCY DEFAULT 0);

CREATE TABLE [tbQuoteTemplatePart] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [DocumentId] INT DEFAULT 0,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Quantity] INT DEFAULT 0,
  [Location] TEXT COLLATE NOCASE,
  [Cost] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [VAT Percent] DOUBLE DEFAULT 0,
  [Weight] DOUBLE DEFAULT 0);

CREATE TABLE [tbInvQuoText] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Invoice Text] TEXT COLLATE NOCASE,
  [Quote Text] TEXT COLLATE NOCASE);

CREATE TABLE [tbInvoice] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Invoice Number] INT DEFAULT 0,
  [Company Name] TEXT COLLATE NOCASE,
  [Account Number] TEXT COLLATE NOCASE,
  [Document Date] DATETIME,
  [Sell] CURRENCY DEFAULT 0,
  [Inc Sell] CURRENCY DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [Inc Cost] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Tax Total 1] CURRENCY DEFAULT 0,
  [Tax Total 2] CURRENCY DEFAULT 0,
  [Tax Total 3] CURRENCY DEFAULT 0,
  [Discount Amount] CURRENCY DEFAULT 0,
  [Discount Percent] DOUBLE DEFAULT 0,
  [Printed] YESNO DEFAULT 0,
  [Posted] YESNO DEFAULT 0,
  [Paid] YESNO DEFAULT 0,
  [Part Paid] YESNO DEFAULT 0,
  [Returned] YESNO DEFAULT 0,
  [Hired Out] YESNO DEFAULT 0,
  [Eq Return Date] DATETIME,
  [SellNum] INT DEFAULT 0,
  [ContactId] INT DEFAULT 0,
  [Creator] TEXT COLLATE NOCASE,
  [Customer PO Number] TEXT COLLATE NOCASE,
  [From Where] TEXT COLLATE NOCASE,
  [Mailing Address] TEXT COLLATE NOCASE,
  [Mailing PostCode] TEXT COLLATE NOCASE,
  [Delivery Address] TEXT COLLATE NOCASE,
  [Delivery PostCode] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Delivery Company Name] TEXT COLLATE NOCASE,
  [Delivery Contact Name] TEXT COLLATE NOCASE,
  [Delivery Telephone] TEXT COLLATE NOCASE,
  [Delivery Email Address] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Serial Numbers] TEXT COLLATE NOCASE,
  [Invoice Text] TEXT COLLATE NOCASE,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbInvoicePart] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [DocumentId] INT DEFAULT 0,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Quantity] INT DEFAULT 0,
  [Location] TEXT COLLATE NOCASE,
  [Cost] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [VAT Percent] DOUBLE DEFAULT 0,
  [Weight] DOUBLE DEFAULT 0);

CREATE TABLE [tbCoupon] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Header] TEXT COLLATE NOCASE,
  [Line 1] TEXT COLLATE NOCASE,
  [Line 2] TEXT COLLATE NOCASE,
  [Line 3] TEXT COLLATE NOCASE);

CREATE TABLE [tbPO] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [PO Number] INT DEFAULT 0,
  [Company Name] TEXT COLLATE NOCASE,
  [Account Number] TEXT COLLATE NOCASE,
  [Document Date] DATETIME,
  [Cost] CURRENCY DEFAULT 0,
  [Inc Cost] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Printed] YESNO DEFAULT 0,
  [Posted] YESNO DEFAULT 0,
  [Paid] YESNO DEFAULT 0,
  [Part Paid] YESNO DEFAULT 0,
  [Mailing Address] TEXT COLLATE NOCASE,
  [Mailing PostCode] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Serial Numbers] TEXT COLLATE NOCASE,
  [Supp InvOrd Number] TEXT COLLATE NOCASE,
  [Cust Acc Number] TEXT COLLATE NOCASE,
  [ContactId] INT DEFAULT 0,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbPOPart] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [DocumentId] INT DEFAULT 0,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [Quantity] INT DEFAULT 0,
  [Received] INT DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [VAT Percent] DOUBLE DEFAULT 0);

CREATE TABLE [tbPayments] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Method] TEXT COLLATE NOCASE,
  [MachineId] TEXT COLLATE NOCASE,
  [Paydate] DATETIME,
  [Amount] CURRENCY DEFAULT 0,
  [InvoiceId] INT DEFAULT 0,
  [InvoiceNumber] INT DEFAULT 0,
  [POId] INT DEFAULT 0,
  [PONumber] INT DEFAULT 0,
  [ChequeNumber] TEXT COLLATE NOCASE,
  [ContactId] INT DEFAULT 0,
  [Contact Type] TEXT COLLATE NOCASE,
  [Deposited Withdrawn] YESNO DEFAULT 0,
  [Deposited Withdrawn Date] DATETIME,
  [AccNoId] INT DEFAULT 0);

CREATE TABLE [tbProdDesc] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Stock Code] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Manufacturer] TEXT COLLATE NOCASE,
  [Supplier] TEXT COLLATE NOCASE,
  [Bar Code] TEXT COLLATE NOCASE,
  [Location] TEXT COLLATE NOCASE,
  [Weight] DOUBLE DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [Sell2] CURRENCY DEFAULT 0,
  [Sell3] CURRENCY DEFAULT 0,
  [VAT Rate] INT DEFAULT 0,
  [In Stock] INT DEFAULT 0,
  [Reorder Level] INT DEFAULT 0,
  [Stock Controlled] YESNO DEFAULT 0,
  [Discontinued] YESNO DEFAULT 0,
  [Special Offer] YESNO DEFAULT 0,
  [3DP] YESNO DEFAULT 0,
  [Link ID 1] TEXT COLLATE NOCASE,
  [Link ID 2] TEXT COLLATE NOCASE,
  [Link ID 3] TEXT COLLATE NOCASE,
  [Link ID 4] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE);

CREATE TABLE [tbProdPics] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [ProdDesc_Id] INT DEFAULT 0,
  [Picture] TEXT COLLATE NOCASE);

CREATE TABLE [tbSpecs] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [ProdDesc_Id] INT DEFAULT 0,
  [Details] TEXT COLLATE NOCASE);

CREATE TABLE [tbReturns] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [RMA Number] INT DEFAULT 0,
  [Accepted Date] DATETIME,
  [Accepted Time] DATETIME,
  [Creator] TEXT COLLATE NOCASE,
  [Status] TEXT COLLATE NOCASE,
  [Overview] TEXT COLLATE NOCASE,
  [Details] TEXT COLLATE NOCASE,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Serial Number] TEXT COLLATE NOCASE,
  [Condition] TEXT COLLATE NOCASE,
  [Buy Price] CURRENCY DEFAULT 0,
  [Sell Price] CURRENCY DEFAULT 0,
  [Your Reference] TEXT COLLATE NOCASE,
  [Supplier RMA Number] TEXT COLLATE NOCASE,
  [Customer Company Name] TEXT COLLATE NOCASE,
  [Customer Account Number] TEXT COLLATE NOCASE,
  [Invoice Number] INT DEFAULT 0,
  [Supplier Company Name] TEXT COLLATE NOCASE,
  [Supplier Account Number] TEXT COLLATE NOCASE,
  [PO Number] INT DEFAULT 0,
  [CustomerId] INT DEFAULT 0,
  [Invoice Date] DATETIME,
  [SupplierId] INT DEFAULT 0,
  [PO Date] DATETIME);

CREATE TABLE [tbFault] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Fault Number] INT DEFAULT 0,
  [Accepted Date] DATETIME,
  [Accepted Time] DATETIME,
  [Reported By] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Company Name] TEXT COLLATE NOCASE,
  [CompanyId] INT DEFAULT 0,
  [Company Account Number] TEXT COLLATE NOCASE,
  [Invoice Number] TEXT COLLATE NOCASE,
  [Allocated To] TEXT COLLATE NOCASE,
  [AllocatedId] INT DEFAULT 0,
  [Your Reference] TEXT COLLATE NOCASE,
  [Status] TEXT COLLATE NOCASE,
  [From Date] DATETIME,
  [To Date] DATETIME,
  [Reported Fault] TEXT COLLATE NOCASE,
  [Conclusion] TEXT COLLATE NOCASE,
  [Notes] TEXT COLLATE NOCASE,
  [SpareInfo] TEXT COLLATE NOCASE);

CREATE TABLE [tbFaultPart] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [DocumentId] INT DEFAULT 0,
  [Stock Code] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Description] TEXT COLLATE NOCASE,
  [Quantity] INT DEFAULT 0);

CREATE TABLE [tbCustQuoHeader] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Logo] TEXT COLLATE NOCASE,
  [UrCompName] TEXT COLLATE NOCASE,
  [UrAddress] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Company] TEXT COLLATE NOCASE,
  [Vat] TEXT COLLATE NOCASE,
  [QuoNo] TEXT COLLATE NOCASE,
  [QuoDate] TEXT COLLATE NOCASE,
  [CustCompName] TEXT COLLATE NOCASE,
  [CustContName] TEXT COLLATE NOCASE,
  [CustAddress] TEXT COLLATE NOCASE,
  [AccNo] TEXT COLLATE NOCASE,
  [QuoText] TEXT COLLATE NOCASE,
  [DateDue] TEXT COLLATE NOCASE);

CREATE TABLE [tbCustInvHeader] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Logo] TEXT COLLATE NOCASE,
  [UrCompName] TEXT COLLATE NOCASE,
  [UrAddress] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Company] TEXT COLLATE NOCASE,
  [Vat] TEXT COLLATE NOCASE,
  [InvNo] TEXT COLLATE NOCASE,
  [InvDate] TEXT COLLATE NOCASE,
  [CustCompName] TEXT COLLATE NOCASE,
  [CustContName] TEXT COLLATE NOCASE,
  [CustAddress] TEXT COLLATE NOCASE,
  [AccNo] TEXT COLLATE NOCASE,
  [InvText] TEXT COLLATE NOCASE,
  [DateDue] TEXT COLLATE NOCASE,
  [Customer PO Number] TEXT COLLATE NOCASE);

CREATE TABLE [tbCustPOHeader] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Logo] TEXT COLLATE NOCASE,
  [UrCompName] TEXT COLLATE NOCASE,
  [UrAddress] TEXT COLLATE NOCASE,
  [Telephone] TEXT COLLATE NOCASE,
  [Fax] TEXT COLLATE NOCASE,
  [Company] TEXT COLLATE NOCASE,
  [Vat] TEXT COLLATE NOCASE,
  [PONo] TEXT COLLATE NOCASE,
  [PODate] TEXT COLLATE NOCASE,
  [CustCompName] TEXT COLLATE NOCASE,
  [CustContName] TEXT COLLATE NOCASE,
  [CustAddress] TEXT COLLATE NOCASE,
  [AccNo] TEXT COLLATE NOCASE,
  [POText] TEXT COLLATE NOCASE,
  [DateDue] TEXT COLLATE NOCASE,
  [Inv Ord Number] TEXT COLLATE NOCASE);

CREATE TABLE [tbBKSettings] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [VAT Registered] YESNO DEFAULT 0,
  [CAS] YESNO DEFAULT 0,
  [Business Type] TEXT COLLATE NOCASE,
  [Business Start Date] DATETIME,
  [Year End Date] DATETIME,
  [VAT Month End] TEXT COLLATE NOCASE,
  [VAT Return Frequency] TEXT COLLATE NOCASE,
  [Company Name] TEXT COLLATE NOCASE,
  [Company Address1] TEXT COLLATE NOCASE,
  [Company Address2] TEXT COLLATE NOCASE,
  [Company Address3] TEXT COLLATE NOCASE,
  [Company Address4] TEXT COLLATE NOCASE,
  [Company Address5] TEXT COLLATE NOCASE);

CREATE TABLE [tbAccountNumbers] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Account Name] TEXT COLLATE NOCASE,
  [Account Type] TEXT COLLATE NOCASE,
  [Sort Code] TEXT COLLATE NOCASE,
  [Account Number] TEXT COLLATE NOCASE,
  [Balance] CURRENCY DEFAULT 0,
  [Date] DATETIME);

CREATE TABLE [tbAccountStatements] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [AccNoId] INT DEFAULT 0,
  [Date] DATETIME,
  [Details] TEXT COLLATE NOCASE,
  [Withdraw] CURRENCY DEFAULT 0,
  [Deposit] CURRENCY DEFAULT 0,
  [Balance] CURRENCY DEFAULT 0);

CREATE TABLE [tbBKCategories] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Income] TEXT COLLATE NOCASE,
  [Expenditure] TEXT COLLATE NOCASE);

CREATE TABLE [tbSummaryDates] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Start Date] DATETIME,
  [Stop Date] DATETIME,
  [InvTotals] CURRENCY DEFAULT 0,
  [InvPayments] CURRENCY DEFAULT 0,
  [POTotals] CURRENCY DEFAULT 0,
  [POPayments] CURRENCY DEFAULT 0);

CREATE TABLE [tbAccounts] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Start Date] DATETIME,
  [Stop Date] DATETIME,
  [InvTotals] CURRENCY DEFAULT 0,
  [InvPayments] CURRENCY DEFAULT 0,
  [POTotals] CURRENCY DEFAULT 0,
  [POPayments] CURRENCY DEFAULT 0);

CREATE TABLE [tbSalesIncome] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [AccNoId] INT DEFAULT 0,
  [Invoice Number] INT DEFAULT 0,
  [Company Name] TEXT COLLATE NOCASE,
  [Inc Sell] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [Received] CURRENCY DEFAULT 0,
  [Method] TEXT COLLATE NOCASE,
  [Received On Date] DATETIME,
  [Paid In Date] DATETIME,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbExtraIncome] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [AccNoId] INT DEFAULT 0,
  [Income Description] TEXT COLLATE NOCASE,
  [Reference] TEXT COLLATE NOCASE,
  [Tax Rate] TEXT COLLATE NOCASE,
  [Inc Sell] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Sell] CURRENCY DEFAULT 0,
  [Method] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Paid In Date] DATETIME,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbPurchaseExpenditure] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [AccNoId] INT DEFAULT 0,
  [PO Number] INT DEFAULT 0,
  [Company Name] TEXT COLLATE NOCASE,
  [Inc Cost] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [Paid] CURRENCY DEFAULT 0,
  [Method] TEXT COLLATE NOCASE,
  [Paid On Date] DATETIME,
  [Paid Out Date] DATETIME,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbExtraExpenditure] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [AccNoId] INT DEFAULT 0,
  [Expenditure Description] TEXT COLLATE NOCASE,
  [Reference] TEXT COLLATE NOCASE,
  [Tax Rate] TEXT COLLATE NOCASE,
  [Inc Cost] CURRENCY DEFAULT 0,
  [Tax] CURRENCY DEFAULT 0,
  [Cost] CURRENCY DEFAULT 0,
  [Method] TEXT COLLATE NOCASE,
  [Category] TEXT COLLATE NOCASE,
  [Paid Out Date] DATETIME,
  [Reconciled] YESNO DEFAULT 0,
  [Reconciled Date] DATETIME);

CREATE TABLE [tbVATReturn] (
  [Id] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Reconciled Date] DATETIME,
  [Row 1] TEXT COLLATE NOCASE,
  [Row 2] TEXT COLLATE NOCASE,
  [Row 3] TEXT COLLATE NOCASE,
  [Row 4] TEXT COLLATE NOCASE,
  [Row 5] TEXT COLLATE NOCASE,
  [Row 6] TEXT COLLATE NOCASE,
  [Row 7] TEXT COLLATE NOCASE,
  [Row 8] TEXT COLLATE NOCASE,
  [Row 9] TEXT COLLATE NOCASE);

-- Rows the program needs to start: the administrator login, the single settings rows (an empty
-- Company Phone sends a new user to the system settings screen) and the document layouts the
-- print screens read ("x,y" positions as the layout screens' designers place them).
INSERT INTO [tbUsers] ([UserName], [PassWord], [FullName], [Email], [Restrictions], [EPoS Password], [EPoS Restrictions])
  VALUES ('ADMIN', '1234', 'System Administrator', '', 'A', '', '');
INSERT INTO [tbHouseKeeping] ([Company Name], [Company Address1], [Company Address2], [Company Address3], [Company Address4], [Company Address5],
  [Company Phone], [Company Fax], [Company URL], [Company Number], [Company VAT], [Company Email],
  [Next Quote Number], [Next Invoice Number], [Next PO Number], [Next RMA Number], [Next Fault Number], [Next Job Number],
  [Display In Stock Items], [Header Bitmap], [Header Width], [Header Height], [Band Name], [Band Name2], [Band Name3], [Country],
  [Rate 1], [Rate 2], [Rate 3], [Rate 1 Name], [Rate 2 Name], [Rate 3 Name], [SetCredLim], [SetCredDays],
  [SMTP], [SMTP Port], [SMTP Auth], [SMTP Username], [SMTP Password], [SMTP SSLEncrypt], [Reg Name], [US State],
  [User Title 1], [User Title 2], [User Title 3], [User Title 4], [User Title 5], [User Title 6], [User Title 7],
  [Inv Prefix], [Weight Type], [Invoice Text], [BCTopMargin], [BCLeftMargin])
  VALUES ('', '', '', '', '', '', '', '', '', '', '', '', 1, 1, 1, 1, 1, 0,
  0, '/9j/4AAQSkZJRgABAgAAZABkAAD/7AARRHVja3kAAQAEAAAAMgAA/+4ADkFkb2JlAGTAAAAAAf/bAIQACAYGBgYGCAYGCAwIBwgMDgoICAoOEA0NDg0NEBEMDg0NDgwRDxITFBMSDxgYGhoYGCMiIiIjJycnJycnJycnJwEJCAgJCgkLCQkLDgsNCw4RDg4ODhETDQ0ODQ0TGBEPDw8PERgWFxQUFBcWGhoYGBoaISEgISEnJycnJycnJycn/8AAEQgACgAKAwEiAAIRAQMRAf/EAE4AAQEAAAAAAAAAAAAAAAAAAAAHAQEAAAAAAAAAAAAAAAAAAAAAEAEAAwAAAAAAAAAAAAAAAAAAEUFhEQEAAAAAAAAAAAAAAAAAAAAA/9oADAMBAAIRAxEAPwC/E4UA/9kA', 5, 5, 'Band 1', 'Band 2', 'Band 3', '',
  20, 5, 0, 'VAT', 'VAT', 'VAT', 250, 30, '', 25, 0, '', '', 'None', 'Comp No: ', '',
  '', '', '', '', '', '', '', '', 'Kg (Kilograms)', '', 0, 0);
INSERT INTO [tbBKSettings] ([VAT Registered], [CAS], [Business Type], [Business Start Date], [Year End Date], [VAT Month End], [VAT Return Frequency],
  [Company Name], [Company Address1], [Company Address2], [Company Address3], [Company Address4], [Company Address5])
  VALUES (0, 0, 'Sole Trader', '2025-04-01 00:00:00', '2026-03-31 00:00:00', 'March', 'Quarterly', '', '', '', '', '', '');
INSERT INTO [tbCustQuoHeader] ([Logo], [UrCompName], [UrAddress], [Telephone], [Fax], [Company], [Vat], [QuoNo], [QuoDate], [CustCompName], [CustContName], [CustAddress], [AccNo], [QuoText], [DateDue])
  VALUES ('10,10', '600,20', '600,40', '600,150', '600,170', '600,200', '600,220', '600,260', '600,297', '70,140', '70,160', '70,180', '15,310', '345,175', '600,317');
INSERT INTO [tbCustInvHeader] ([Logo], [UrCompName], [UrAddress], [Telephone], [Fax], [Company], [Vat], [InvNo], [InvDate], [CustCompName], [CustContName], [CustAddress], [AccNo], [InvText], [DateDue], [Customer PO Number])
  VALUES ('10,10', '600,20', '600,40', '600,150', '600,170', '600,194', '600,214', '600,277', '600,297', '70,140', '70,160', '70,180', '15,310', '345,175', '600,317', '600,235');
INSERT INTO [tbCustPOHeader] ([Logo], [UrCompName], [UrAddress], [Telephone], [Fax], [Company], [Vat], [PONo], [PODate], [CustCompName], [CustContName], [CustAddress], [AccNo], [POText], [DateDue], [Inv Ord Number])
  VALUES ('10,10', '600,20', '600,40', '600,150', '600,170', '600,200', '600,220', '600,277', '600,297', '70,140', '70,160', '70,180', '15,310', '290,180', '600,317', '600,249');
