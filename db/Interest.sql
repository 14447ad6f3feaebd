-- Interest.sql: the database of InterestLibrary (customer interest of the brokerage accounting system),
-- in plain T-SQL as it runs on SQL Server. Batches are split by GO lines.
-- Tables first (master data, chart of accounts, vouchers, interest), then the stored procedures the
-- screens call. Every table and column here is read or written by the screens' SQL, by these
-- procedures, or by the Common library classes named in the comments. Dates are stored at midnight.

-- ===================================================================================================
-- Tables
-- ===================================================================================================

-- Currencies. Currency is the code the accounts carry; NumberOfDigits is the number of decimals amounts
-- of the currency are rounded to (ROUND precision in the procedures, Math.Round digits on the screens);
-- MidConversionRate is the rate to the local currency written on interest voucher lines.
CREATE TABLE cmnCurrencies (
    Currency int NOT NULL PRIMARY KEY,
    Symbol nvarchar(10) NOT NULL,
    NumberOfDigits int NOT NULL DEFAULT 3,
    MidConversionRate float NOT NULL DEFAULT 1
)
GO

-- Conversion rates to the local currency (Common.clsAccounting.GetConversionRate): a currency's rate of
-- a RateType (clsAccounting.ConversionRateType: 1 defined) holds from RateDate until the next rate of
-- that type. Without a rate the currency's MidConversionRate applies (1 for the local currency).
CREATE TABLE cmnCurrencyRates (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Currency int NOT NULL,
    RateType int NOT NULL DEFAULT 1,
    RateDate datetime NOT NULL,
    Rate float NOT NULL
)
GO

-- Charts of accounts: one row per chart; GetChartsOfAccounts lists them (Chart is returned as Node and
-- is the chart id the screens pass on as @Chart / @chartOfAccounts / ChartOfAccount).
CREATE TABLE accChartsOfAccounts (
    Chart int NOT NULL PRIMARY KEY,
    NameAr nvarchar(128) NOT NULL,
    NameEn nvarchar(128) NOT NULL
)
GO

-- Chart of accounts, nodes and posting accounts of every chart, as a tree.
--   Account        internal account id (every other table refers to accounts by it).
--   Chart          the chart (accChartsOfAccounts.Chart) the account belongs to.
--   AccountNo      the formatted account number as users type it: the segments joined by "/", the last
--                  (posting) segment AccountLength = 4 digits wide. A node is "12/0000", the accounts
--                  under it "12/0001" ... "12/9999". Unique within a chart.
--   AccountNumber  the last segment as a number (0 for a node, 345 for "12/0345"); for a customer's
--                  accounts it is the customer's number, so it joins brkCustomers.AccountNumber (the
--                  customer's account under the customers' node and the one under the margin node both
--                  join the same customer).
--   Parent         the node (Account of the node) the account hangs under; NULL for a top-level node.
--   IsNode         1 = node (groups accounts, takes no postings), 0 = posting account.
--   AccountLevel   depth in the tree: 1 = top-level node, the deepest level = posting accounts.
--   NameAr/NameEn  names; Currency: cmnCurrencies.Currency of the account.
-- Balances are not stored: an account's balance is SUM(Amount * Sign) of its accTransactionDetails lines
-- (credit positive) under accTransactionHeader rows that are not void.
CREATE TABLE accAccounts (
    Account int IDENTITY(1,1) PRIMARY KEY,
    Chart int NOT NULL,
    AccountNo nvarchar(30) NOT NULL,
    AccountNumber int NOT NULL DEFAULT 0,
    Parent int NULL,
    IsNode bit NOT NULL DEFAULT 0,
    AccountLevel tinyint NOT NULL,
    NameAr nvarchar(128) NOT NULL,
    NameEn nvarchar(128) NOT NULL,
    Currency int NULL
)
GO

-- Voucher types: the names the back-due-date report shows for accTransactionHeader.VoucherType
-- (as voucherDescriptionsAr / voucherDescriptionsEn). The codes in use are listed in Seed.sql; 4 is the
-- automatic voucher of interest posting, 100 the notes voucher of frmCustomersInterest.
CREATE TABLE accVoucherTypes (
    VoucherType int NOT NULL PRIMARY KEY,
    NameAr nvarchar(100) NOT NULL,
    NameEn nvarchar(100) NOT NULL
)
GO

-- Voucher headers (written by Common.clsAccounting.AddTransactionHeader).
--   VoucherDate    entry date; DueDate the value date (a back-dated entry has DueDate < VoucherDate).
--   VoucherType    accVoucherTypes.VoucherType (4 automatic interest voucher, 100 notes voucher).
--   SysID          the subsystem that wrote it: 101 interest, 102 interest corrections (Common.clsVoucher),
--                  100 margin-interest rebates, 650 notes.
--   VoucherReference  the record it belongs to: cmnCustomersInterestHeader.ID for interest vouchers,
--                  cmnCustomerInterestCorrection.ID for corrections, 0 otherwise.
--   ReferenceType  what kind of interest voucher: 103 reconciling (final amount) voucher, 104/105/106
--                  debit interest / credit interest / excess commission posted to customers for a whole
--                  interest type, 107/108/109 the same for selected customers; other codes are the Common
--                  enums (InteresrReferenceType, VoucherReferences); 0 for vouchers that are not interest.
--   Status         0 saved, 1 unposted, 2 posted, 4 void (every reader skips 4).
--   chartOfAccounts  the chart (accChartsOfAccounts.Chart) the voucher is written in.
CREATE TABLE accTransactionHeader (
    transId int IDENTITY(1,1) PRIMARY KEY,
    VoucherDate datetime NOT NULL,
    VoucherType int NOT NULL,
    VoucherNumber int NOT NULL,
    DueDate datetime NOT NULL,
    SysID int NOT NULL DEFAULT 0,
    Description nvarchar(500) NULL,
    DescriptionEn nvarchar(500) NULL,
    VoucherReference int NOT NULL DEFAULT 0,
    Status int NOT NULL DEFAULT 1,
    ReferenceType int NOT NULL DEFAULT 0,
    chartOfAccounts int NOT NULL
)
GO

-- Voucher lines (written by Common.clsAccounting.AddTransactionDetail).
--   Amount is always >= 0 (rounded to the currency digits); Sign +1 = credit, -1 = debit.
--   CurrencyConversionRate: the account currency's rate to the local currency at the voucher date.
CREATE TABLE accTransactionDetails (
    ID int IDENTITY(1,1) PRIMARY KEY,
    transId int NOT NULL,
    Amount float NOT NULL,
    Sign smallint NOT NULL,
    DESCRIPTION nvarchar(500) NULL,
    DESCRIPTIONEn nvarchar(500) NULL,
    Account int NOT NULL,
    CurrencyConversionRate float NOT NULL DEFAULT 1
)
GO

-- Suspended accounts (Common.clsAccounting.CheckSuspendedAccount, PostAccountingTrans): an account's
-- SuspensionType is 1 closed, 2 frozen (both block every line) or 3 suspended one way / temporarily,
-- which blocks the lines whose Sign is BlockedSign (+1 credit lines, -1 debit lines; 0 both sides).
-- Posting still goes ahead; the screens read the blocked lines and cancel or ask.
CREATE TABLE accSuspendedAccounts (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Account int NOT NULL,
    SuspensionType int NOT NULL,
    BlockedSign smallint NOT NULL DEFAULT 0
)
GO

-- Brokerage customers. AccountNumber is the customer's number, equal to accAccounts.AccountNumber of the
-- customer's accounts (see accAccounts).
CREATE TABLE brkCustomers (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AccountNumber int NOT NULL
)
GO

-- The customers' market trades (kept by the brokerage side; Common.clsMargin reads them for the margin rate by
-- volume and the margin-interest rebates). Customer = brkCustomers.ID; TradeDate the trade date; Amount the
-- traded value (shares x price), bought or sold alike; IsDeal 1 = a negotiated block deal (the "deals"
-- columns of the rebates), 0 = a regular trade on the order book (the "not deal" columns).
CREATE TABLE brkCustomerTrades (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Customer int NOT NULL,
    TradeDate datetime NOT NULL,
    Amount float NOT NULL,
    IsDeal bit NOT NULL DEFAULT 0
)
GO

-- Local margin-financing customers (brkCustomers.ID) and their margin debit interest rate in percent,
-- refreshed from trading volume by frmInterestCalculation and by frmChangeAllCustomersInterestRate.
CREATE TABLE cmnMarginCustomers (
    Customer int NOT NULL PRIMARY KEY,
    Interest float NOT NULL DEFAULT 0
)
GO

-- International account types: Node is the accAccounts node of the type's customer accounts; Marginable 1
-- = the type finances on margin (its node counts as a margin node).
CREATE TABLE cmnInternationalAccountTypes (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Node int NOT NULL,
    Marginable bit NOT NULL DEFAULT 0
)
GO

-- International margin customers: the customer's margin debit interest rate (percent) per international
-- account type (cmnInternationalAccountTypes.ID).
CREATE TABLE cmnInternationalMarginCustomers (
    Customer int NOT NULL,
    AccountType int NOT NULL,
    Interest float NOT NULL DEFAULT 0
)
GO

-- Market account mapping read by GetMarketAccount: for a market (SystemSettings.ASE_Market) and a
-- customer account type (Common.clsASEMarketAccounts.CustomerAccounts: investor, margin)
-- the account or node the customers' accounts of that type live under. The interest screens accept a
-- mapping only when AccountIsNode = 1 and CreateChildAccout = 0 (a node whose customer accounts exist
-- already). One row per (market, accountType). accountType codes: 1 margin (equal to the margin portfolio
-- type, SystemSettings.MarginAccount_Type), 2 investor (CustomerAccounts); 4 the market's
-- margin fees income account (Common.clsASEMarketAccounts.ASEMarketAccounts, a posting account).
CREATE TABLE cmnMarketAccounts (
    market int NOT NULL,
    accountType int NOT NULL,
    Account int NULL,
    AccountIsNode bit NOT NULL DEFAULT 0,
    CreateChildAccout bit NOT NULL DEFAULT 0
)
GO

-- Portfolio (account) types; PorfolioType (sic) is the code. Node is the accounts' node of the type;
-- IsFutures marks the futures portfolios (Common.clsCommon.IsFutursPortfolioType).
CREATE TABLE prtPortfolioTypes (
    PorfolioType int NOT NULL PRIMARY KEY,
    DescriptionAr nvarchar(100) NOT NULL,
    DescriptionEn nvarchar(100) NOT NULL,
    Node int NULL,
    IsFutures bit NOT NULL DEFAULT 0
)
GO

-- Margin-interest rebate ranges per portfolio type (AccountType = prtPortfolioTypes.PorfolioType), read by
-- Common.clsMargin.GetInterestRebates: a customer whose trading volume in the period (block deals and regular
-- trades together, brkCustomerTrades) lies in [FromVolume, ToVolume) pays Rate percent instead of the margin
-- rate; the difference is rebated.
-- frmRebatesCalculation lists only the portfolio types that have ranges.
CREATE TABLE cmnInterestRebatesRanges (
    AccountType int NOT NULL,
    FromVolume float NOT NULL,
    ToVolume float NOT NULL,
    Rate float NOT NULL
)
GO

-- Margin-interest rebates calculated and posted by frmRebatesCalculation, one row per customer and run.
-- Customer = brkCustomers.ID, AccountType = portfolio type; the period is FromDate..ToDate (the next run
-- starts after the latest ToDate); CurrentInterest / RebateInterest are the rates in percent before and
-- after the rebate, RebateAmount the final amount rebated.
CREATE TABLE cmnInterestRebateCalculation (
    Customer int NOT NULL,
    AccountType int NOT NULL,
    FromDate datetime NOT NULL,
    ToDate datetime NOT NULL,
    DealVolume float NULL,
    NotDealVolume float NULL,
    DealTurnOver float NULL,
    NotDealTurnOver float NULL,
    CurrentInterest float NULL,
    RebateInterest float NULL,
    RebateAmount float NULL
)
GO

-- Interest account types (frmInterestAccountTypes). Every account of a type must be in the currency of its
-- ProfitAccount, which is the type's currency.
--   ProfitAccount      debit interest income          TempAccount        accrued debit interest, not yet received
--   ExpensesAccount    credit interest expense        TempEAccount       accrued credit interest, not yet paid
--   ExcessAccount      excess (overdraft) commission income
--   TempExcessAccount  accrued excess commission, not yet received
--   CheckDrBalance / CheckCrBalance  1 = at period-end posting, post debit / credit interest only to customers
--                      whose balance is on that side.
--   AsTradeDate        1 = interest is calculated on balances by trade (entry) date, 0 = by value date.
CREATE TABLE cmnCustomerInterestAccountTypes (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NameAr nvarchar(128) NULL,
    NameEn nvarchar(128) NULL,
    ProfitAccount int NOT NULL,
    TempAccount int NOT NULL,
    ExpensesAccount int NULL,
    TempEAccount int NULL,
    ExcessAccount int NULL,
    TempExcessAccount int NULL,
    CheckCrBalance bit NOT NULL DEFAULT 0,
    CheckDrBalance bit NOT NULL DEFAULT 0,
    AsTradeDate bit NOT NULL DEFAULT 0
)
GO

-- Per-node defaults of an interest type (frmInterestNodes): Node is the accAccounts node whose accounts get
-- interest of type InterestType; ProfitAccount the facility-granting commission account; Default* the rates
-- (percent), year days, facility fee, facility end date and excess commission given to new customer
-- interest records; Min*/Max* the allowed ranges of the rates (MaxExCommission is kept as text).
CREATE TABLE cmnCustomersInterestNodes (
    ID int IDENTITY(1,1) PRIMARY KEY,
    InterestType int NOT NULL,
    Node int NOT NULL,
    ProfitAccount int NULL,
    DefaultCrInt float NULL,
    DefaultDbInt float NULL,
    DefaultCrDays int NULL,
    DefaultDbDays int NULL,
    DefaultFee float NULL,
    DefaultEndDate datetime NULL,
    DefaultExcessInterest float NULL,
    MinDbInt float NULL,
    MaxDbInt float NULL,
    MinCrInt float NULL,
    MaxCrInt float NULL,
    MinExCommission float NULL,
    MaxExCommission varchar(10) NULL
)
GO

-- Customer interest records (frmCustomersInterest), one per customer account (Account).
--   Type  0 no interest, 1 debit interest only, 2 credit interest only, 3 debit and credit interest.
--   DebitInterest / CreditInterest  rates in percent a year; DrInterestYearDays / CrInterestYearDays the
--         days of the interest year (360 or 365).
--   HasFacilities 1 = the customer has a credit line of CreditLimit from FacilitiesBeginingDate to
--         FacilitiesEndDate; ExcessInterest the excess (overdraft) commission percent on the part of a debit
--         balance above the limit; FacilitiesFees the facility-granting fee. Closed 1 = facility closed.
--   SubAccount  the account interest goes to while the customer's account is suspended (NULL = none).
CREATE TABLE cmnCustomersInterest (
    ID int IDENTITY(1,1) PRIMARY KEY,
    InterestAccountType int NOT NULL,
    Account int NOT NULL,
    Type tinyint NOT NULL DEFAULT 0,
    CreditInterest float NULL,
    CrInterestYearDays int NULL,
    DebitInterest float NULL,
    DrInterestYearDays int NULL,
    HasFacilities bit NOT NULL DEFAULT 0,
    CreditLimit float NULL,
    FacilitiesBeginingDate datetime NULL,
    FacilitiesEndDate datetime NULL,
    ExcessInterest float NULL,
    FacilitiesFees float NULL,
    Closed bit NOT NULL DEFAULT 0,
    SubAccount int NULL
)
GO

-- Facility (credit line) periods of a customer interest record (CustomerInterestID =
-- cmnCustomersInterest.ID), frmFacilities. Closed 1 = the facility is closed.
CREATE TABLE cmnCustomersInterestFacilities (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CustomerInterestID int NOT NULL,
    CreditLimit float NULL,
    FacilitiesBeginingDate datetime NULL,
    FacilitiesEndDate datetime NULL,
    ExcessInterest float NULL,
    FacilitiesFees float NULL,
    Closed bit NOT NULL DEFAULT 0
)
GO

-- Interest calculation periods, one open period per interest type at a time.
--   Status 0 open (ToDate NULL), 2 closed by posting (ToDate = posting date; the next period starts the day
--   after). ChartOfAccount: the chart the period was calculated in.
CREATE TABLE cmnCustomersInterestHeader (
    ID int IDENTITY(1,1) PRIMARY KEY,
    InterestAccountType int NOT NULL,
    FromDate datetime NOT NULL,
    ToDate datetime NULL,
    DescriptionAr nvarchar(200) NULL,
    DescriptionEn nvarchar(200) NULL,
    ChartOfAccount int NOT NULL,
    Status int NOT NULL DEFAULT 0
)
GO

-- Calculated interest: per calculation date, account and kind, the increase of the interest accrued since
-- the period (or the account's last posting) began. TransID = cmnCustomersInterestHeader.ID.
--   Type    0 debit interest, 1 credit interest, 2 excess (overdraft) commission.
--   Amount  the increase (positive = due: by the customer for 0 and 2, to the customer for 1).
--   Interest / YearDays  the rate (percent) and year days used; Calculated 1 = the customer's record covers
--           this kind (0 rows carry Amount 0); HasFacilities .. FacilitiesEndDate copy the facility used.
--   HasFinalAmount / FinalAmount  the part of the period's interest the user waived before posting
--           (frmChangeCustomersInterest); the customer is charged the sum of Amount less FinalAmount.
--   Status  0 calculated, 1 accrued (accrual voucher posted, or saved so directly), 2 posted to the
--           customer, 4 void (recalculated).
CREATE TABLE cmnCustomersInterestDetails (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TransID int NOT NULL,
    Type smallint NOT NULL,
    [Date] datetime NOT NULL,
    CustomerInterestID int NOT NULL,
    InterestAccount int NOT NULL,
    Interest float NULL,
    YearDays int NULL,
    Amount float NOT NULL DEFAULT 0,
    Calculated bit NOT NULL DEFAULT 0,
    HasFacilities bit NOT NULL DEFAULT 0,
    CreditLimit float NULL,
    FacilitiesBeginingDate datetime NULL,
    FacilitiesEndDate datetime NULL,
    HasFinalAmount bit NOT NULL DEFAULT 0,
    FinalAmount float NOT NULL DEFAULT 0,
    Status smallint NOT NULL DEFAULT 0
)
GO

-- Value-date corrections of an account's interest for a period FromDate..ValueDate of the last closed
-- period, calculated on Date by frmInterestCorrection and posted by PostInterestCorrection.
--   Type    0 debit interest, 1 credit interest, 2 excess commission; Amount the signed difference.
--   Status  0 pending, 2 posted, 4 cancelled (recalculated).
CREATE TABLE cmnCustomerInterestCorrection (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Account int NOT NULL,
    [Date] datetime NOT NULL,
    ValueDate datetime NOT NULL,
    FromDate datetime NOT NULL,
    Type smallint NOT NULL,
    Amount float NOT NULL DEFAULT 0,
    HasFinalAmount bit NOT NULL DEFAULT 0,
    FinalAmount float NOT NULL DEFAULT 0,
    Status smallint NOT NULL DEFAULT 0
)
GO

-- The business settings of the system, one row; Common.clsCommon.LoadSystemSettings fills the field of
-- clsCommon.SystemSettings named like each column. CurentLanguage 0 Arabic / 1 English; MarginInterestType
-- 0 no margin interest / 1 customer-wise; FuturesSystemType 0 holding fund / 1 portfolio.
CREATE TABLE cmnSystemSettings (
    CurentLanguage int NOT NULL DEFAULT 0,
    DefaultChartOfAccount int NOT NULL,
    AccountSeperator nvarchar(5) NOT NULL DEFAULT '/',
    AccountLength int NOT NULL DEFAULT 4,
    Curr_Degits int NOT NULL DEFAULT 3,
    ASE_Market int NOT NULL DEFAULT 1,
    MarginInterestType int NOT NULL DEFAULT 0,
    MarginInterestByVolume bit NOT NULL DEFAULT 0,
    DontChangeAllMarginInterest bit NOT NULL DEFAULT 0,
    HasFuturesSystem bit NOT NULL DEFAULT 0,
    FuturesSystemType int NOT NULL DEFAULT 0,
    DontPostInterestFirstCalculation bit NOT NULL DEFAULT 0,
    CanOpenClosedDay bit NOT NULL DEFAULT 0,
    BackDatedEntriesOnlyForInternationalTrs bit NOT NULL DEFAULT 0,
    HasNoteVoucherType bit NOT NULL DEFAULT 0,
    CheckEndOfPeriod_DB_Balance_Posting bit NOT NULL DEFAULT 0,
    CheckEndOfPeriod_CR_Balance_Posting bit NOT NULL DEFAULT 0,
    Interest_CheckVoucherBalance bit NOT NULL DEFAULT 0,
    UseHistoricalInterestRate bit NOT NULL DEFAULT 0,
    MarginAccount_Type int NOT NULL DEFAULT 0,
    DefaultMarketID int NOT NULL DEFAULT 1,
    MemoLength int NOT NULL DEFAULT 100,
    Firm nvarchar(128) NOT NULL DEFAULT '',
    FirmEn nvarchar(128) NOT NULL DEFAULT ''
)
GO

-- The business days: Status 1 open, 2 closed (read only). The latest day is the current business date.
CREATE TABLE cmnSystemDays (
    SystemDate datetime NOT NULL PRIMARY KEY,
    Status int NOT NULL
)
GO

-- The users, and the permissions each holds: a procedure code (524288 open a closed day, 65536 post on
-- suspended accounts, 32768 save on a closed day, 1 post on reserved accounts ...) with a permission
-- type (1 full access / posting, 2 update).
CREATE TABLE cmnUsers (
    UserId int NOT NULL PRIMARY KEY,
    UserName nvarchar(64) NOT NULL
)
GO

CREATE TABLE cmnUserPermissions (
    UserId int NOT NULL,
    ProcedureId int NOT NULL,
    PermissionType int NOT NULL
)
GO

-- The audit log: the actions users did on the screens, and copies of the rows they wrote
-- (Operation 0 insert, 1 update; RowData holds "column=value" pairs).
CREATE TABLE cmnActionLog (
    ID int IDENTITY(1,1) PRIMARY KEY,
    UserId int NOT NULL,
    LogDate datetime NOT NULL,
    Action nvarchar(128) NULL
)
GO

CREATE TABLE cmnDataLog (
    ID int IDENTITY(1,1) PRIMARY KEY,
    UserId int NOT NULL,
    LogDate datetime NOT NULL,
    TableName nvarchar(64) NOT NULL,
    RecordId int NULL,
    Operation int NOT NULL,
    RowData nvarchar(max) NULL
)
GO

-- ===================================================================================================
-- Navigation. Each returns one row whose first column is the record ID, or no row when there is none.
-- MovePrevious / MoveNext take the current ID; the Facilities and Nodes ones are scoped by @IDD.
-- ===================================================================================================

-- Customer interest records (run by Common.frmDataEntry for frmCustomersInterest).
CREATE PROCEDURE cmnCustomersInterest_MoveFirst
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterest ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterest_MovePrevious
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterest WHERE (ID < @ID) ORDER BY ID DESC
END
GO

CREATE PROCEDURE cmnCustomersInterest_MoveNext
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterest WHERE (ID > @ID) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterest_MoveLast
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterest ORDER BY ID DESC
END
GO

-- Interest account types (run by Common.frmDataEntry for frmInterestAccountTypes).
CREATE PROCEDURE cmnCustomerInterestAccountTypes_MoveFirst
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomerInterestAccountTypes ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_MovePrevious
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomerInterestAccountTypes WHERE (ID < @ID) ORDER BY ID DESC
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_MoveNext
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomerInterestAccountTypes WHERE (ID > @ID) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_MoveLast
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomerInterestAccountTypes ORDER BY ID DESC
END
GO

-- Facilities of one customer interest record (@IDD = cmnCustomersInterest.ID), frmFacilities.
CREATE PROCEDURE cmnCustomersInterestFacilities_MoveFirst
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestFacilities WHERE (CustomerInterestID = @IDD) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_MovePrevious
    @ID int,
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestFacilities WHERE (CustomerInterestID = @IDD) AND (ID < @ID) ORDER BY ID DESC
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_MoveNext
    @ID int,
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestFacilities WHERE (CustomerInterestID = @IDD) AND (ID > @ID) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_MoveLast
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestFacilities WHERE (CustomerInterestID = @IDD) ORDER BY ID DESC
END
GO

-- Node defaults of one interest type (@IDD = cmnCustomerInterestAccountTypes.ID), frmInterestNodes.
CREATE PROCEDURE cmnCustomersInterestNodes_MoveFirst
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestNodes WHERE (InterestType = @IDD) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_MovePrevious
    @ID int,
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestNodes WHERE (InterestType = @IDD) AND (ID < @ID) ORDER BY ID DESC
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_MoveNext
    @ID int,
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestNodes WHERE (InterestType = @IDD) AND (ID > @ID) ORDER BY ID
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_MoveLast
    @IDD int
AS
BEGIN
SET NOCOUNT ON
SELECT TOP 1 ID FROM cmnCustomersInterestNodes WHERE (InterestType = @IDD) ORDER BY ID DESC
END
GO

-- ===================================================================================================
-- Lookups
-- ===================================================================================================

-- The charts of accounts for the chart combos: Node = chart id.
CREATE PROCEDURE GetChartsOfAccounts
AS
BEGIN
SET NOCOUNT ON
SELECT Chart AS Node, NameAr, NameEn FROM accChartsOfAccounts ORDER BY Chart
END
GO

-- The mapped account of a customer account type on a market. Always one row: when nothing is mapped,
-- Account is NULL, which the screens report as "Please Perform Account Mapping First".
CREATE PROCEDURE GetMarketAccount
    @market int,
    @accountType int
AS
BEGIN
SET NOCOUNT ON
IF EXISTS (SELECT Account FROM cmnMarketAccounts WHERE (market = @market) AND (accountType = @accountType))
    SELECT TOP 1 Account, AccountIsNode, CreateChildAccout
    FROM cmnMarketAccounts
    WHERE (market = @market) AND (accountType = @accountType)
ELSE
    SELECT CONVERT(int, NULL) AS Account, CONVERT(bit, 0) AS AccountIsNode, CONVERT(bit, 0) AS CreateChildAccout
END
GO

-- ===================================================================================================
-- Record maintenance (designer adapters of frmCustomersInterest, frmFacilities, frmInterestAccountTypes,
-- frmInterestNodes, run by Common.frmDataEntry). _Select reads one record; _Insert and _Update hand the
-- saved row back; _Update and _Delete touch the row only while it still holds the @Original_ values
-- (optimistic concurrency: 0 rows affected = changed by someone else). NOCOUNT stays OFF so that the
-- adapter sees the real number of rows affected.
-- ===================================================================================================

CREATE PROCEDURE cmnCustomersInterest_Select
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT ID, InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed, SubAccount
FROM cmnCustomersInterest
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterest_Insert
    @InterestAccountType int,
    @Account int,
    @Type tinyint,
    @CreditInterest float,
    @CrInterestYearDays int,
    @DebitInterest float,
    @DrInterestYearDays int,
    @HasFacilities bit,
    @CreditLimit float,
    @FacilitiesBeginingDate datetime,
    @FacilitiesEndDate datetime,
    @ExcessInterest float,
    @FacilitiesFees float,
    @Closed bit,
    @SubAccount int
AS
BEGIN
SET NOCOUNT OFF
INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed, SubAccount)
VALUES (@InterestAccountType, @Account, @Type, @CreditInterest, @CrInterestYearDays, @DebitInterest, @DrInterestYearDays, @HasFacilities, @CreditLimit, @FacilitiesBeginingDate, @FacilitiesEndDate, @ExcessInterest, @FacilitiesFees, @Closed, @SubAccount)
SELECT ID, InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed, SubAccount
FROM cmnCustomersInterest
WHERE (ID = SCOPE_IDENTITY())
END
GO

CREATE PROCEDURE cmnCustomersInterest_Update
    @InterestAccountType int,
    @Account int,
    @Type tinyint,
    @CreditInterest float,
    @CrInterestYearDays int,
    @DebitInterest float,
    @DrInterestYearDays int,
    @HasFacilities bit,
    @CreditLimit float,
    @FacilitiesBeginingDate datetime,
    @FacilitiesEndDate datetime,
    @ExcessInterest float,
    @FacilitiesFees float,
    @Closed bit,
    @SubAccount int,
    @Original_ID int,
    @Original_Account int,
    @Original_Closed bit,
    @Original_CrInterestYearDays int,
    @Original_CreditInterest float,
    @Original_CreditLimit float,
    @Original_DebitInterest float,
    @Original_DrInterestYearDays int,
    @Original_ExcessInterest float,
    @Original_FacilitiesBeginingDate datetime,
    @Original_FacilitiesEndDate datetime,
    @Original_FacilitiesFees float,
    @Original_HasFacilities bit,
    @Original_InterestAccountType int,
    @Original_SubAccount int,
    @Original_Type tinyint,
    @ID int
AS
BEGIN
SET NOCOUNT OFF
UPDATE cmnCustomersInterest SET
    InterestAccountType = @InterestAccountType,
    Account = @Account,
    Type = @Type,
    CreditInterest = @CreditInterest,
    CrInterestYearDays = @CrInterestYearDays,
    DebitInterest = @DebitInterest,
    DrInterestYearDays = @DrInterestYearDays,
    HasFacilities = @HasFacilities,
    CreditLimit = @CreditLimit,
    FacilitiesBeginingDate = @FacilitiesBeginingDate,
    FacilitiesEndDate = @FacilitiesEndDate,
    ExcessInterest = @ExcessInterest,
    FacilitiesFees = @FacilitiesFees,
    Closed = @Closed,
    SubAccount = @SubAccount
WHERE (ID = @Original_ID)
  AND (Account = @Original_Account)
  AND (Closed = @Original_Closed)
  AND (CrInterestYearDays = @Original_CrInterestYearDays OR (@Original_CrInterestYearDays IS NULL AND CrInterestYearDays IS NULL))
  AND (CreditInterest = @Original_CreditInterest OR (@Original_CreditInterest IS NULL AND CreditInterest IS NULL))
  AND (CreditLimit = @Original_CreditLimit OR (@Original_CreditLimit IS NULL AND CreditLimit IS NULL))
  AND (DebitInterest = @Original_DebitInterest OR (@Original_DebitInterest IS NULL AND DebitInterest IS NULL))
  AND (DrInterestYearDays = @Original_DrInterestYearDays OR (@Original_DrInterestYearDays IS NULL AND DrInterestYearDays IS NULL))
  AND (ExcessInterest = @Original_ExcessInterest OR (@Original_ExcessInterest IS NULL AND ExcessInterest IS NULL))
  AND (FacilitiesBeginingDate = @Original_FacilitiesBeginingDate OR (@Original_FacilitiesBeginingDate IS NULL AND FacilitiesBeginingDate IS NULL))
  AND (FacilitiesEndDate = @Original_FacilitiesEndDate OR (@Original_FacilitiesEndDate IS NULL AND FacilitiesEndDate IS NULL))
  AND (FacilitiesFees = @Original_FacilitiesFees OR (@Original_FacilitiesFees IS NULL AND FacilitiesFees IS NULL))
  AND (HasFacilities = @Original_HasFacilities)
  AND (InterestAccountType = @Original_InterestAccountType)
  AND (SubAccount = @Original_SubAccount OR (@Original_SubAccount IS NULL AND SubAccount IS NULL))
  AND (Type = @Original_Type)
SELECT ID, InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed, SubAccount
FROM cmnCustomersInterest
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterest_Delete
    @Original_ID int,
    @Original_Account int,
    @Original_Closed bit,
    @Original_CrInterestYearDays int,
    @Original_CreditInterest float,
    @Original_CreditLimit float,
    @Original_DebitInterest float,
    @Original_DrInterestYearDays int,
    @Original_ExcessInterest float,
    @Original_FacilitiesBeginingDate datetime,
    @Original_FacilitiesEndDate datetime,
    @Original_FacilitiesFees float,
    @Original_HasFacilities bit,
    @Original_InterestAccountType int,
    @Original_SubAccount int,
    @Original_Type tinyint
AS
BEGIN
SET NOCOUNT OFF
DELETE FROM cmnCustomersInterest
WHERE (ID = @Original_ID)
  AND (Account = @Original_Account)
  AND (Closed = @Original_Closed)
  AND (CrInterestYearDays = @Original_CrInterestYearDays OR (@Original_CrInterestYearDays IS NULL AND CrInterestYearDays IS NULL))
  AND (CreditInterest = @Original_CreditInterest OR (@Original_CreditInterest IS NULL AND CreditInterest IS NULL))
  AND (CreditLimit = @Original_CreditLimit OR (@Original_CreditLimit IS NULL AND CreditLimit IS NULL))
  AND (DebitInterest = @Original_DebitInterest OR (@Original_DebitInterest IS NULL AND DebitInterest IS NULL))
  AND (DrInterestYearDays = @Original_DrInterestYearDays OR (@Original_DrInterestYearDays IS NULL AND DrInterestYearDays IS NULL))
  AND (ExcessInterest = @Original_ExcessInterest OR (@Original_ExcessInterest IS NULL AND ExcessInterest IS NULL))
  AND (FacilitiesBeginingDate = @Original_FacilitiesBeginingDate OR (@Original_FacilitiesBeginingDate IS NULL AND FacilitiesBeginingDate IS NULL))
  AND (FacilitiesEndDate = @Original_FacilitiesEndDate OR (@Original_FacilitiesEndDate IS NULL AND FacilitiesEndDate IS NULL))
  AND (FacilitiesFees = @Original_FacilitiesFees OR (@Original_FacilitiesFees IS NULL AND FacilitiesFees IS NULL))
  AND (HasFacilities = @Original_HasFacilities)
  AND (InterestAccountType = @Original_InterestAccountType)
  AND (SubAccount = @Original_SubAccount OR (@Original_SubAccount IS NULL AND SubAccount IS NULL))
  AND (Type = @Original_Type)
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_Select
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT ID, CustomerInterestID, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed
FROM cmnCustomersInterestFacilities
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_Insert
    @CustomerInterestID int,
    @CreditLimit float,
    @FacilitiesBeginingDate datetime,
    @FacilitiesEndDate datetime,
    @ExcessInterest float,
    @FacilitiesFees float,
    @Closed bit
AS
BEGIN
SET NOCOUNT OFF
INSERT INTO cmnCustomersInterestFacilities (CustomerInterestID, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed)
VALUES (@CustomerInterestID, @CreditLimit, @FacilitiesBeginingDate, @FacilitiesEndDate, @ExcessInterest, @FacilitiesFees, @Closed)
SELECT ID, CustomerInterestID, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed
FROM cmnCustomersInterestFacilities
WHERE (ID = SCOPE_IDENTITY())
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_Update
    @CustomerInterestID int,
    @CreditLimit float,
    @FacilitiesBeginingDate datetime,
    @FacilitiesEndDate datetime,
    @ExcessInterest float,
    @FacilitiesFees float,
    @Closed bit,
    @Original_ID int,
    @Original_Closed bit,
    @Original_CreditLimit float,
    @Original_CustomerInterestID int,
    @Original_ExcessInterest float,
    @Original_FacilitiesBeginingDate datetime,
    @Original_FacilitiesEndDate datetime,
    @Original_FacilitiesFees float,
    @ID int
AS
BEGIN
SET NOCOUNT OFF
UPDATE cmnCustomersInterestFacilities SET
    CustomerInterestID = @CustomerInterestID,
    CreditLimit = @CreditLimit,
    FacilitiesBeginingDate = @FacilitiesBeginingDate,
    FacilitiesEndDate = @FacilitiesEndDate,
    ExcessInterest = @ExcessInterest,
    FacilitiesFees = @FacilitiesFees,
    Closed = @Closed
WHERE (ID = @Original_ID)
  AND (Closed = @Original_Closed)
  AND (CreditLimit = @Original_CreditLimit OR (@Original_CreditLimit IS NULL AND CreditLimit IS NULL))
  AND (CustomerInterestID = @Original_CustomerInterestID)
  AND (ExcessInterest = @Original_ExcessInterest OR (@Original_ExcessInterest IS NULL AND ExcessInterest IS NULL))
  AND (FacilitiesBeginingDate = @Original_FacilitiesBeginingDate OR (@Original_FacilitiesBeginingDate IS NULL AND FacilitiesBeginingDate IS NULL))
  AND (FacilitiesEndDate = @Original_FacilitiesEndDate OR (@Original_FacilitiesEndDate IS NULL AND FacilitiesEndDate IS NULL))
  AND (FacilitiesFees = @Original_FacilitiesFees OR (@Original_FacilitiesFees IS NULL AND FacilitiesFees IS NULL))
SELECT ID, CustomerInterestID, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed
FROM cmnCustomersInterestFacilities
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterestFacilities_Delete
    @Original_ID int,
    @Original_Closed bit,
    @Original_CreditLimit float,
    @Original_CustomerInterestID int,
    @Original_ExcessInterest float,
    @Original_FacilitiesBeginingDate datetime,
    @Original_FacilitiesEndDate datetime,
    @Original_FacilitiesFees float
AS
BEGIN
SET NOCOUNT OFF
DELETE FROM cmnCustomersInterestFacilities
WHERE (ID = @Original_ID)
  AND (Closed = @Original_Closed)
  AND (CreditLimit = @Original_CreditLimit OR (@Original_CreditLimit IS NULL AND CreditLimit IS NULL))
  AND (CustomerInterestID = @Original_CustomerInterestID)
  AND (ExcessInterest = @Original_ExcessInterest OR (@Original_ExcessInterest IS NULL AND ExcessInterest IS NULL))
  AND (FacilitiesBeginingDate = @Original_FacilitiesBeginingDate OR (@Original_FacilitiesBeginingDate IS NULL AND FacilitiesBeginingDate IS NULL))
  AND (FacilitiesEndDate = @Original_FacilitiesEndDate OR (@Original_FacilitiesEndDate IS NULL AND FacilitiesEndDate IS NULL))
  AND (FacilitiesFees = @Original_FacilitiesFees OR (@Original_FacilitiesFees IS NULL AND FacilitiesFees IS NULL))
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_Select
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT ID, NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount, CheckCrBalance, CheckDrBalance, AsTradeDate
FROM cmnCustomerInterestAccountTypes
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_Insert
    @NameAr nvarchar(128),
    @NameEn nvarchar(128),
    @ProfitAccount int,
    @TempAccount int,
    @ExpensesAccount int,
    @TempEAccount int,
    @ExcessAccount int,
    @TempExcessAccount int,
    @CheckCrBalance bit,
    @CheckDrBalance bit,
    @AsTradeDate bit
AS
BEGIN
SET NOCOUNT OFF
INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount, CheckCrBalance, CheckDrBalance, AsTradeDate)
VALUES (@NameAr, @NameEn, @ProfitAccount, @TempAccount, @ExpensesAccount, @TempEAccount, @ExcessAccount, @TempExcessAccount, @CheckCrBalance, @CheckDrBalance, @AsTradeDate)
SELECT ID, NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount, CheckCrBalance, CheckDrBalance, AsTradeDate
FROM cmnCustomerInterestAccountTypes
WHERE (ID = SCOPE_IDENTITY())
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_Update
    @NameAr nvarchar(128),
    @NameEn nvarchar(128),
    @ProfitAccount int,
    @TempAccount int,
    @ExpensesAccount int,
    @TempEAccount int,
    @ExcessAccount int,
    @TempExcessAccount int,
    @CheckCrBalance bit,
    @CheckDrBalance bit,
    @AsTradeDate bit,
    @Original_ID int,
    @Original_AsTradeDate bit,
    @Original_CheckCrBalance bit,
    @Original_CheckDrBalance bit,
    @Original_ExcessAccount int,
    @Original_ExpensesAccount int,
    @Original_NameAr nvarchar(128),
    @Original_NameEn nvarchar(128),
    @Original_ProfitAccount int,
    @Original_TempAccount int,
    @Original_TempEAccount int,
    @Original_TempExcessAccount int,
    @ID int
AS
BEGIN
SET NOCOUNT OFF
UPDATE cmnCustomerInterestAccountTypes SET
    NameAr = @NameAr,
    NameEn = @NameEn,
    ProfitAccount = @ProfitAccount,
    TempAccount = @TempAccount,
    ExpensesAccount = @ExpensesAccount,
    TempEAccount = @TempEAccount,
    ExcessAccount = @ExcessAccount,
    TempExcessAccount = @TempExcessAccount,
    CheckCrBalance = @CheckCrBalance,
    CheckDrBalance = @CheckDrBalance,
    AsTradeDate = @AsTradeDate
WHERE (ID = @Original_ID)
  AND (AsTradeDate = @Original_AsTradeDate)
  AND (CheckCrBalance = @Original_CheckCrBalance)
  AND (CheckDrBalance = @Original_CheckDrBalance)
  AND (ExcessAccount = @Original_ExcessAccount OR (@Original_ExcessAccount IS NULL AND ExcessAccount IS NULL))
  AND (ExpensesAccount = @Original_ExpensesAccount OR (@Original_ExpensesAccount IS NULL AND ExpensesAccount IS NULL))
  AND (NameAr = @Original_NameAr OR (@Original_NameAr IS NULL AND NameAr IS NULL))
  AND (NameEn = @Original_NameEn OR (@Original_NameEn IS NULL AND NameEn IS NULL))
  AND (ProfitAccount = @Original_ProfitAccount)
  AND (TempAccount = @Original_TempAccount)
  AND (TempEAccount = @Original_TempEAccount OR (@Original_TempEAccount IS NULL AND TempEAccount IS NULL))
  AND (TempExcessAccount = @Original_TempExcessAccount OR (@Original_TempExcessAccount IS NULL AND TempExcessAccount IS NULL))
SELECT ID, NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount, CheckCrBalance, CheckDrBalance, AsTradeDate
FROM cmnCustomerInterestAccountTypes
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomerInterestAccountTypes_Delete
    @Original_ID int,
    @Original_AsTradeDate bit,
    @Original_CheckCrBalance bit,
    @Original_CheckDrBalance bit,
    @Original_ExcessAccount int,
    @Original_ExpensesAccount int,
    @Original_NameAr nvarchar(128),
    @Original_NameEn nvarchar(128),
    @Original_ProfitAccount int,
    @Original_TempAccount int,
    @Original_TempEAccount int,
    @Original_TempExcessAccount int
AS
BEGIN
SET NOCOUNT OFF
DELETE FROM cmnCustomerInterestAccountTypes
WHERE (ID = @Original_ID)
  AND (AsTradeDate = @Original_AsTradeDate)
  AND (CheckCrBalance = @Original_CheckCrBalance)
  AND (CheckDrBalance = @Original_CheckDrBalance)
  AND (ExcessAccount = @Original_ExcessAccount OR (@Original_ExcessAccount IS NULL AND ExcessAccount IS NULL))
  AND (ExpensesAccount = @Original_ExpensesAccount OR (@Original_ExpensesAccount IS NULL AND ExpensesAccount IS NULL))
  AND (NameAr = @Original_NameAr OR (@Original_NameAr IS NULL AND NameAr IS NULL))
  AND (NameEn = @Original_NameEn OR (@Original_NameEn IS NULL AND NameEn IS NULL))
  AND (ProfitAccount = @Original_ProfitAccount)
  AND (TempAccount = @Original_TempAccount)
  AND (TempEAccount = @Original_TempEAccount OR (@Original_TempEAccount IS NULL AND TempEAccount IS NULL))
  AND (TempExcessAccount = @Original_TempExcessAccount OR (@Original_TempExcessAccount IS NULL AND TempExcessAccount IS NULL))
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_Select
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT ID, InterestType, Node, ProfitAccount, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays, DefaultFee, DefaultEndDate, DefaultExcessInterest, MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission
FROM cmnCustomersInterestNodes
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_Insert
    @InterestType int,
    @Node int,
    @ProfitAccount int,
    @DefaultCrInt float,
    @DefaultDbInt float,
    @DefaultCrDays int,
    @DefaultDbDays int,
    @DefaultFee float,
    @DefaultEndDate datetime,
    @DefaultExcessInterest float,
    @MinDbInt float,
    @MaxDbInt float,
    @MinCrInt float,
    @MaxCrInt float,
    @MinExCommission float,
    @MaxExCommission varchar(10)
AS
BEGIN
SET NOCOUNT OFF
INSERT INTO cmnCustomersInterestNodes (InterestType, Node, ProfitAccount, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays, DefaultFee, DefaultEndDate, DefaultExcessInterest, MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission)
VALUES (@InterestType, @Node, @ProfitAccount, @DefaultCrInt, @DefaultDbInt, @DefaultCrDays, @DefaultDbDays, @DefaultFee, @DefaultEndDate, @DefaultExcessInterest, @MinDbInt, @MaxDbInt, @MinCrInt, @MaxCrInt, @MinExCommission, @MaxExCommission)
SELECT ID, InterestType, Node, ProfitAccount, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays, DefaultFee, DefaultEndDate, DefaultExcessInterest, MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission
FROM cmnCustomersInterestNodes
WHERE (ID = SCOPE_IDENTITY())
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_Update
    @InterestType int,
    @Node int,
    @ProfitAccount int,
    @DefaultCrInt float,
    @DefaultDbInt float,
    @DefaultCrDays int,
    @DefaultDbDays int,
    @DefaultFee float,
    @DefaultEndDate datetime,
    @DefaultExcessInterest float,
    @MinDbInt float,
    @MaxDbInt float,
    @MinCrInt float,
    @MaxCrInt float,
    @MinExCommission float,
    @MaxExCommission varchar(10),
    @Original_ID int,
    @Original_DefaultCrDays int,
    @Original_DefaultCrInt float,
    @Original_DefaultDbDays int,
    @Original_DefaultDbInt float,
    @Original_DefaultEndDate datetime,
    @Original_DefaultExcessInterest float,
    @Original_DefaultFee float,
    @Original_InterestType int,
    @Original_MaxCrInt float,
    @Original_MaxDbInt float,
    @Original_MaxExCommission varchar(10),
    @Original_MinCrInt float,
    @Original_MinDbInt float,
    @Original_MinExCommission float,
    @Original_Node int,
    @Original_ProfitAccount int,
    @ID int
AS
BEGIN
SET NOCOUNT OFF
UPDATE cmnCustomersInterestNodes SET
    InterestType = @InterestType,
    Node = @Node,
    ProfitAccount = @ProfitAccount,
    DefaultCrInt = @DefaultCrInt,
    DefaultDbInt = @DefaultDbInt,
    DefaultCrDays = @DefaultCrDays,
    DefaultDbDays = @DefaultDbDays,
    DefaultFee = @DefaultFee,
    DefaultEndDate = @DefaultEndDate,
    DefaultExcessInterest = @DefaultExcessInterest,
    MinDbInt = @MinDbInt,
    MaxDbInt = @MaxDbInt,
    MinCrInt = @MinCrInt,
    MaxCrInt = @MaxCrInt,
    MinExCommission = @MinExCommission,
    MaxExCommission = @MaxExCommission
WHERE (ID = @Original_ID)
  AND (DefaultCrDays = @Original_DefaultCrDays OR (@Original_DefaultCrDays IS NULL AND DefaultCrDays IS NULL))
  AND (DefaultCrInt = @Original_DefaultCrInt OR (@Original_DefaultCrInt IS NULL AND DefaultCrInt IS NULL))
  AND (DefaultDbDays = @Original_DefaultDbDays OR (@Original_DefaultDbDays IS NULL AND DefaultDbDays IS NULL))
  AND (DefaultDbInt = @Original_DefaultDbInt OR (@Original_DefaultDbInt IS NULL AND DefaultDbInt IS NULL))
  AND (DefaultEndDate = @Original_DefaultEndDate OR (@Original_DefaultEndDate IS NULL AND DefaultEndDate IS NULL))
  AND (DefaultExcessInterest = @Original_DefaultExcessInterest OR (@Original_DefaultExcessInterest IS NULL AND DefaultExcessInterest IS NULL))
  AND (DefaultFee = @Original_DefaultFee OR (@Original_DefaultFee IS NULL AND DefaultFee IS NULL))
  AND (InterestType = @Original_InterestType)
  AND (MaxCrInt = @Original_MaxCrInt OR (@Original_MaxCrInt IS NULL AND MaxCrInt IS NULL))
  AND (MaxDbInt = @Original_MaxDbInt OR (@Original_MaxDbInt IS NULL AND MaxDbInt IS NULL))
  AND (MaxExCommission = @Original_MaxExCommission OR (@Original_MaxExCommission IS NULL AND MaxExCommission IS NULL))
  AND (MinCrInt = @Original_MinCrInt OR (@Original_MinCrInt IS NULL AND MinCrInt IS NULL))
  AND (MinDbInt = @Original_MinDbInt OR (@Original_MinDbInt IS NULL AND MinDbInt IS NULL))
  AND (MinExCommission = @Original_MinExCommission OR (@Original_MinExCommission IS NULL AND MinExCommission IS NULL))
  AND (Node = @Original_Node)
  AND (ProfitAccount = @Original_ProfitAccount OR (@Original_ProfitAccount IS NULL AND ProfitAccount IS NULL))
SELECT ID, InterestType, Node, ProfitAccount, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays, DefaultFee, DefaultEndDate, DefaultExcessInterest, MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission
FROM cmnCustomersInterestNodes
WHERE (ID = @ID)
END
GO

CREATE PROCEDURE cmnCustomersInterestNodes_Delete
    @Original_ID int,
    @Original_DefaultCrDays int,
    @Original_DefaultCrInt float,
    @Original_DefaultDbDays int,
    @Original_DefaultDbInt float,
    @Original_DefaultEndDate datetime,
    @Original_DefaultExcessInterest float,
    @Original_DefaultFee float,
    @Original_InterestType int,
    @Original_MaxCrInt float,
    @Original_MaxDbInt float,
    @Original_MaxExCommission varchar(10),
    @Original_MinCrInt float,
    @Original_MinDbInt float,
    @Original_MinExCommission float,
    @Original_Node int,
    @Original_ProfitAccount int
AS
BEGIN
SET NOCOUNT OFF
DELETE FROM cmnCustomersInterestNodes
WHERE (ID = @Original_ID)
  AND (DefaultCrDays = @Original_DefaultCrDays OR (@Original_DefaultCrDays IS NULL AND DefaultCrDays IS NULL))
  AND (DefaultCrInt = @Original_DefaultCrInt OR (@Original_DefaultCrInt IS NULL AND DefaultCrInt IS NULL))
  AND (DefaultDbDays = @Original_DefaultDbDays OR (@Original_DefaultDbDays IS NULL AND DefaultDbDays IS NULL))
  AND (DefaultDbInt = @Original_DefaultDbInt OR (@Original_DefaultDbInt IS NULL AND DefaultDbInt IS NULL))
  AND (DefaultEndDate = @Original_DefaultEndDate OR (@Original_DefaultEndDate IS NULL AND DefaultEndDate IS NULL))
  AND (DefaultExcessInterest = @Original_DefaultExcessInterest OR (@Original_DefaultExcessInterest IS NULL AND DefaultExcessInterest IS NULL))
  AND (DefaultFee = @Original_DefaultFee OR (@Original_DefaultFee IS NULL AND DefaultFee IS NULL))
  AND (InterestType = @Original_InterestType)
  AND (MaxCrInt = @Original_MaxCrInt OR (@Original_MaxCrInt IS NULL AND MaxCrInt IS NULL))
  AND (MaxDbInt = @Original_MaxDbInt OR (@Original_MaxDbInt IS NULL AND MaxDbInt IS NULL))
  AND (MaxExCommission = @Original_MaxExCommission OR (@Original_MaxExCommission IS NULL AND MaxExCommission IS NULL))
  AND (MinCrInt = @Original_MinCrInt OR (@Original_MinCrInt IS NULL AND MinCrInt IS NULL))
  AND (MinDbInt = @Original_MinDbInt OR (@Original_MinDbInt IS NULL AND MinDbInt IS NULL))
  AND (MinExCommission = @Original_MinExCommission OR (@Original_MinExCommission IS NULL AND MinExCommission IS NULL))
  AND (Node = @Original_Node)
  AND (ProfitAccount = @Original_ProfitAccount OR (@Original_ProfitAccount IS NULL AND ProfitAccount IS NULL))
END
GO

-- ===================================================================================================
-- Interest calculation, accrual and posting
-- Details move 0 (calculated) -> 1 (accrued) -> 2 (posted); 4 = void. Headers: 0 open, 2 closed.
-- ===================================================================================================

-- frmInterestCalculation: the interest already recorded since the period start @Date up to the
-- calculation date @ToDate, per account and kind, still waiting to be posted (Status 0 or 1). The screen
-- accrues each account from the period start (or from the day after the account's last posting, which
-- turned all its earlier rows into Status 2) and records the accrual less this sum.
CREATE PROCEDURE cmnCustomersInterest_TransactionsSum
    @Date datetime,
    @ToDate datetime
AS
BEGIN
SET NOCOUNT ON
SELECT InterestAccount, Type, SUM(Amount) AS TotInt
FROM cmnCustomersInterestDetails
WHERE ([Date] >= @Date) AND ([Date] <= @ToDate) AND (Status IN (0, 1))
GROUP BY InterestAccount, Type
END
GO

-- frmInterestCalculation, accrual journal: the open period of interest type @AccType in chart @chart that
-- has calculated (Status 0) rows dated @Date, one row per kind (Type) with the type's accounts and the
-- currency digits and rate of its ProfitAccount. Kinds whose amounts are all zero are left out: they
-- would make an empty voucher, or stop the run when the type has no accounts for that kind.
CREATE PROCEDURE cmnCustomersInterestTransactionsForVouchers
    @Date datetime,
    @AccType int,
    @chart int
AS
BEGIN
SET NOCOUNT ON
SELECT cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type,
    cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount,
    cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount,
    cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount,
    cmnCurrencies.NumberOfDigits, cmnCurrencies.MidConversionRate
FROM cmnCustomersInterestDetails
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
    INNER JOIN cmnCustomerInterestAccountTypes ON cmnCustomersInterestHeader.InterestAccountType = cmnCustomerInterestAccountTypes.ID
    INNER JOIN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
WHERE (cmnCustomersInterestDetails.[Date] = @Date) AND (cmnCustomersInterestDetails.Status = 0)
  AND (cmnCustomersInterestHeader.Status = 0) AND (cmnCustomersInterestHeader.InterestAccountType = @AccType)
  AND (cmnCustomersInterestHeader.ChartOfAccount = @chart)
GROUP BY cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type,
    cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount,
    cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount,
    cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount,
    cmnCurrencies.NumberOfDigits, cmnCurrencies.MidConversionRate
HAVING SUM(ABS(cmnCustomersInterestDetails.Amount)) <> 0
ORDER BY cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type
END
GO

-- frmPostInterest: the open period(s) of interest type @AccType in chart @chart with accrued (Status 1)
-- rows, one row per kind, with the period start, the type's accounts and balance flags and the currency
-- of its ProfitAccount. The screen closes the period of the last row it gets.
CREATE PROCEDURE cmnCustomersInterestTransactionsForPosting
    @AccType int,
    @chart int
AS
BEGIN
SET NOCOUNT ON
SELECT cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type, cmnCustomersInterestHeader.FromDate,
    cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount,
    cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount,
    cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount,
    cmnCustomerInterestAccountTypes.CheckDrBalance, cmnCustomerInterestAccountTypes.CheckCrBalance,
    cmnCurrencies.NumberOfDigits, cmnCurrencies.MidConversionRate
FROM cmnCustomersInterestDetails
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
    INNER JOIN cmnCustomerInterestAccountTypes ON cmnCustomersInterestHeader.InterestAccountType = cmnCustomerInterestAccountTypes.ID
    INNER JOIN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
WHERE (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.Status = 0)
  AND (cmnCustomersInterestHeader.InterestAccountType = @AccType)
  AND (cmnCustomersInterestHeader.ChartOfAccount = @chart)
GROUP BY cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type, cmnCustomersInterestHeader.FromDate,
    cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount,
    cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount,
    cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount,
    cmnCustomerInterestAccountTypes.CheckDrBalance, cmnCustomerInterestAccountTypes.CheckCrBalance,
    cmnCurrencies.NumberOfDigits, cmnCurrencies.MidConversionRate
ORDER BY cmnCustomersInterestHeader.ID, cmnCustomersInterestDetails.Type
END
GO

-- frmPostInterest: the accrued (Status 1) interest of period @ID and kind @Type per customer account, with
-- the account's names, its interest record's SubAccount, the rate and the last calculation date. Accounts
-- whose total rounds to zero are left out (nothing to post; a kind with no account left makes no voucher).
-- FinalAmount is 0 here: the screen takes final amounts from cmnCustomersInterest_SelectInterestFinal.
CREATE PROCEDURE cmnCustomersInterestTransactionsForPosting_Details
    @Type int,
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT cmnCustomersInterestDetails.InterestAccount, SUM(cmnCustomersInterestDetails.Amount) AS Amount,
    CONVERT(float, 0) AS FinalAmount, accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterest.SubAccount,
    MAX(cmnCustomersInterestDetails.Interest) AS Interest, cmnCustomersInterestDetails.Type,
    MAX(cmnCustomersInterestDetails.[Date]) AS LastDate
FROM cmnCustomersInterestDetails
    INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
    INNER JOIN cmnCustomersInterest ON cmnCustomersInterestDetails.CustomerInterestID = cmnCustomersInterest.ID
WHERE (cmnCustomersInterestDetails.TransID = @ID) AND (cmnCustomersInterestDetails.Type = @Type)
  AND (cmnCustomersInterestDetails.Status = 1)
GROUP BY cmnCustomersInterestDetails.InterestAccount, accAccounts.NameAr, accAccounts.NameEn, accAccounts.AccountNo,
    cmnCustomersInterest.SubAccount, cmnCustomersInterestDetails.Type, cmnCurrencies.NumberOfDigits
HAVING ROUND(SUM(cmnCustomersInterestDetails.Amount), cmnCurrencies.NumberOfDigits) <> 0
ORDER BY accAccounts.AccountNo
END
GO

-- frmPostInterest when SystemSettings.DontPostInterestFirstCalculation is on: as the procedure above, but
-- FinalAmount carries the waived amounts stored on the rows (HasFinalAmount = 1).
CREATE PROCEDURE cmnCustomersInterestTransactionsForPosting_Details_WithFinalAmount
    @Type int,
    @ID int
AS
BEGIN
SET NOCOUNT ON
SELECT cmnCustomersInterestDetails.InterestAccount, SUM(cmnCustomersInterestDetails.Amount) AS Amount,
    SUM(CASE WHEN cmnCustomersInterestDetails.HasFinalAmount = 1 THEN cmnCustomersInterestDetails.FinalAmount ELSE 0 END) AS FinalAmount,
    accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterest.SubAccount,
    MAX(cmnCustomersInterestDetails.Interest) AS Interest, cmnCustomersInterestDetails.Type,
    MAX(cmnCustomersInterestDetails.[Date]) AS LastDate
FROM cmnCustomersInterestDetails
    INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
    INNER JOIN cmnCustomersInterest ON cmnCustomersInterestDetails.CustomerInterestID = cmnCustomersInterest.ID
WHERE (cmnCustomersInterestDetails.TransID = @ID) AND (cmnCustomersInterestDetails.Type = @Type)
  AND (cmnCustomersInterestDetails.Status = 1)
GROUP BY cmnCustomersInterestDetails.InterestAccount, accAccounts.NameAr, accAccounts.NameEn, accAccounts.AccountNo,
    cmnCustomersInterest.SubAccount, cmnCustomersInterestDetails.Type, cmnCurrencies.NumberOfDigits
HAVING ROUND(SUM(cmnCustomersInterestDetails.Amount), cmnCurrencies.NumberOfDigits) <> 0
ORDER BY accAccounts.AccountNo
END
GO

-- frmPostCustomerInterest: the accrued (Status 1) interest of kind @Type of one customer account @ID in its
-- open period: the period it covers (from the day after the account's last posting in this period, else
-- the period start, to the last calculation date), the period ID (TransID), the total, the waived part,
-- the rate, the names and the SubAccount. No row when the total rounds to zero.
CREATE PROCEDURE cmnCustomersInterestTransactionsForPosting_Customers
    @ID int,
    @Type int
AS
BEGIN
SET NOCOUNT ON
DECLARE @TransID int
DECLARE @LastPosted datetime
SELECT @TransID = MAX(cmnCustomersInterestHeader.ID)
FROM cmnCustomersInterestDetails
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
WHERE (cmnCustomersInterestDetails.InterestAccount = @ID) AND (cmnCustomersInterestDetails.Type = @Type)
  AND (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.Status = 0)
SELECT @LastPosted = MAX([Date])
FROM cmnCustomersInterestDetails
WHERE (TransID = @TransID) AND (InterestAccount = @ID) AND (Type = @Type) AND (Status = 2)
SELECT ISNULL(DATEADD(day, 1, @LastPosted), cmnCustomersInterestHeader.FromDate) AS BegintDate,
    MAX(cmnCustomersInterestDetails.[Date]) AS LastDate, cmnCustomersInterestHeader.ID AS TransID,
    cmnCustomersInterestDetails.InterestAccount, SUM(cmnCustomersInterestDetails.Amount) AS Amount,
    SUM(CASE WHEN cmnCustomersInterestDetails.HasFinalAmount = 1 THEN cmnCustomersInterestDetails.FinalAmount ELSE 0 END) AS FinalAmount,
    MAX(cmnCustomersInterestDetails.Interest) AS Interest, accAccounts.NameAr, accAccounts.NameEn,
    cmnCustomersInterest.SubAccount
FROM cmnCustomersInterestDetails
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
    INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
    INNER JOIN cmnCustomersInterest ON cmnCustomersInterestDetails.CustomerInterestID = cmnCustomersInterest.ID
WHERE (cmnCustomersInterestDetails.TransID = @TransID) AND (cmnCustomersInterestDetails.InterestAccount = @ID)
  AND (cmnCustomersInterestDetails.Type = @Type) AND (cmnCustomersInterestDetails.Status = 1)
GROUP BY cmnCustomersInterestHeader.ID, cmnCustomersInterestHeader.FromDate, cmnCustomersInterestDetails.InterestAccount,
    accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterest.SubAccount, cmnCurrencies.NumberOfDigits
HAVING ROUND(SUM(cmnCustomersInterestDetails.Amount), cmnCurrencies.NumberOfDigits) <> 0
END
GO

-- frmChangeCustomersInterest: the accrued (Status 1) interest of kind @Type (0 debit, 1 credit, 2 excess
-- commission) in the open period of interest type @AccType in chart @Chart, per customer account whose
-- total rounds to non-zero: NetAmount the rounded total, LAstDate the last calculation date (the row that
-- stores a final amount). accountNo and FinalAmount are filled in by the screen.
CREATE PROCEDURE cmnCustomersInterest_SelectInterest
    @Type int,
    @Chart int,
    @AccType int
AS
BEGIN
SET NOCOUNT ON
SELECT '' AS accountNo, accAccounts.Account, accAccounts.NameAr, accAccounts.NameEn,
    ROUND(SUM(cmnCustomersInterestDetails.Amount), cmnCurrencies.NumberOfDigits) AS NetAmount,
    MAX(cmnCustomersInterestDetails.[Date]) AS LAstDate, CONVERT(float, 0) AS FinalAmount,
    cmnCustomersInterestDetails.InterestAccount, cmnCurrencies.NumberOfDigits
FROM cmnCustomersInterestDetails
    INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
WHERE (cmnCustomersInterestDetails.Type = @Type) AND (cmnCustomersInterestDetails.Status = 1)
  AND (cmnCustomersInterestHeader.ChartOfAccount = @Chart) AND (cmnCustomersInterestHeader.Status = 0)
  AND (cmnCustomersInterestHeader.InterestAccountType = @AccType)
GROUP BY accAccounts.Account, accAccounts.NameAr, accAccounts.NameEn, accAccounts.AccountNo,
    cmnCustomersInterestDetails.InterestAccount, cmnCurrencies.NumberOfDigits
HAVING ROUND(SUM(cmnCustomersInterestDetails.Amount), cmnCurrencies.NumberOfDigits) <> 0
ORDER BY accAccounts.AccountNo
END
GO

-- frmChangeCustomersInterest, frmPostInterest, frmPostCustomerInterest: the stored final (waived) amounts
-- of kind @Type on the accrued rows dated @Date (the last calculation date) in the open period of interest
-- type @AccType in chart @Chart, with the customer's current rate of that kind.
CREATE PROCEDURE cmnCustomersInterest_SelectInterestFinal
    @Type int,
    @Chart int,
    @AccType int,
    @Date datetime
AS
BEGIN
SET NOCOUNT ON
SELECT cmnCustomersInterestDetails.InterestAccount, cmnCustomersInterestDetails.FinalAmount,
    CASE WHEN cmnCustomersInterestDetails.Type = 0 THEN cmnCustomersInterest.DebitInterest
         WHEN cmnCustomersInterestDetails.Type = 1 THEN cmnCustomersInterest.CreditInterest
         WHEN cmnCustomersInterestDetails.Type = 2 THEN cmnCustomersInterest.ExcessInterest END AS Interest
FROM cmnCustomersInterestDetails
    INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID
    INNER JOIN cmnCustomersInterest ON cmnCustomersInterestDetails.CustomerInterestID = cmnCustomersInterest.ID
WHERE (cmnCustomersInterestDetails.Type = @Type) AND (cmnCustomersInterestDetails.Status = 1)
  AND (cmnCustomersInterestDetails.[Date] = @Date)
  AND (cmnCustomersInterestHeader.ChartOfAccount = @Chart) AND (cmnCustomersInterestHeader.Status = 0)
  AND (cmnCustomersInterestHeader.InterestAccountType = @AccType)
END
GO

-- ===================================================================================================
-- Value-date (back-due-date) corrections, frmInterestCorrection. Interest posted to a customer is a voucher
-- with SysID 101 and ReferenceType 104/107 (debit interest), 105/108 (credit interest) or 106/109 (excess
-- commission) whose customer line carries the amount; a posted correction of it (PostInterestCorrection) is
-- a voucher with SysID 102 and ReferenceType 110/111/112, entered later with the period's end as DueDate.
-- ===================================================================================================

-- The entries, on accounts with an interest record of type @Type in chart @chartOfAccounts, whose value date
-- lies in the last closed period of the type (from its FromDate up to @Date, its ToDate) but that were
-- entered after it (VoucherDate > @Date): the interest posted for that period missed them. Posted
-- corrections themselves are left out. ACCNo is filled in by the screen.
CREATE PROCEDURE cmnCustomerInterestTransactions_BackDueDate_ALL
    @Date datetime,
    @chartOfAccounts int,
    @Type int
AS
BEGIN
SET NOCOUNT ON
DECLARE @FromDate datetime
SELECT @FromDate = MAX(FromDate) FROM cmnCustomersInterestHeader
WHERE (Status = 2) AND (InterestAccountType = @Type) AND (FromDate <= @Date)
SELECT accTransactionDetails.Account, '' AS ACCNo, accTransactionHeader.VoucherDate,
    accTransactionHeader.VoucherNumber, accTransactionHeader.DueDate, accTransactionDetails.Amount,
    accTransactionDetails.Sign, accTransactionDetails.DESCRIPTION, accTransactionDetails.DESCRIPTIONEn,
    accAccounts.NameAr, accAccounts.NameEn, accVoucherTypes.NameAr AS voucherDescriptionsAr,
    accVoucherTypes.NameEn AS voucherDescriptionsEn, accAccounts.Currency, cmnCurrencies.Symbol,
    cmnCurrencies.NumberOfDigits
FROM accTransactionDetails
    INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId
    INNER JOIN accAccounts ON accTransactionDetails.Account = accAccounts.Account
    INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency
    INNER JOIN cmnCustomersInterest ON accTransactionDetails.Account = cmnCustomersInterest.Account
    LEFT JOIN accVoucherTypes ON accTransactionHeader.VoucherType = accVoucherTypes.VoucherType
WHERE (cmnCustomersInterest.InterestAccountType = @Type) AND (accAccounts.Chart = @chartOfAccounts)
  AND (accTransactionHeader.Status <> 4)
  AND (accTransactionHeader.DueDate >= @FromDate) AND (accTransactionHeader.DueDate <= @Date)
  AND (accTransactionHeader.VoucherDate > @Date)
  AND NOT EXISTS (SELECT cmnCustomerInterestCorrection.ID FROM cmnCustomerInterestCorrection
                  WHERE (cmnCustomerInterestCorrection.ID = accTransactionHeader.VoucherReference)
                    AND (cmnCustomerInterestCorrection.Account = accTransactionDetails.Account)
                    AND (cmnCustomerInterestCorrection.ValueDate = accTransactionHeader.DueDate))
ORDER BY accAccounts.AccountNo, accTransactionHeader.DueDate, accTransactionHeader.transId
END
GO

-- The interest vouchers of system @SysID (101) on account @Account entered from @FromDate to @ToDate
-- (the last closed period; the dates may carry a time of day), and the posted corrections of them (SysID
-- 102) whose value date lies there, dated by it: one row per voucher line.
CREATE PROCEDURE cmnCustomerInterestPeriodsTsc_BackDueDate
    @Account int,
    @FromDate datetime,
    @ToDate datetime,
    @SysID int
AS
BEGIN
SET NOCOUNT ON
SELECT CASE WHEN accTransactionHeader.SysID = 102 THEN accTransactionHeader.DueDate ELSE accTransactionHeader.VoucherDate END AS VoucherDate,
    accTransactionDetails.Amount, accTransactionDetails.Sign, accTransactionHeader.ReferenceType
FROM accTransactionDetails
    INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId
WHERE (accTransactionDetails.Account = @Account) AND (accTransactionHeader.Status <> 4)
  AND (((accTransactionHeader.SysID = @SysID)
        AND (DATEDIFF(day, @FromDate, accTransactionHeader.VoucherDate) >= 0)
        AND (DATEDIFF(day, accTransactionHeader.VoucherDate, @ToDate) >= 0))
    OR ((accTransactionHeader.SysID = 102) AND (accTransactionHeader.ReferenceType IN (110, 111, 112))
        AND (DATEDIFF(day, @FromDate, accTransactionHeader.DueDate) >= 0)
        AND (DATEDIFF(day, accTransactionHeader.DueDate, @ToDate) >= 0)))
ORDER BY CASE WHEN accTransactionHeader.SysID = 102 THEN accTransactionHeader.DueDate ELSE accTransactionHeader.VoucherDate END, accTransactionHeader.transId
END
GO

-- The same vouchers' dates, one row per date in order: each is the end of one interest period of the
-- account (the first period starts at @FromDate, each next one the day after the previous end).
CREATE PROCEDURE cmnCustomerInterestPeriods_BackDueDate
    @Account int,
    @FromDate datetime,
    @ToDate datetime,
    @SysID int
AS
BEGIN
SET NOCOUNT ON
SELECT accTransactionHeader.VoucherDate
FROM accTransactionDetails
    INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId
WHERE (accTransactionDetails.Account = @Account) AND (accTransactionHeader.SysID = @SysID)
  AND (accTransactionHeader.Status <> 4)
  AND (DATEDIFF(day, @FromDate, accTransactionHeader.VoucherDate) >= 0)
  AND (DATEDIFF(day, accTransactionHeader.VoucherDate, @ToDate) >= 0)
GROUP BY accTransactionHeader.VoucherDate
ORDER BY accTransactionHeader.VoucherDate
END
GO

-- The interest already posted to account @Account for the period @FromDate..@ToDate by vouchers of system
-- @SysID, and by the corrections of it posted since (SysID 102, by their value date), per kind (Type 0
-- debit interest, 1 credit interest, 2 excess commission): TotInt is the signed sum of the customer lines
-- (debit negative, credit positive); the screen compares its absolute value with the interest
-- recalculated by value date, so a period corrected before is corrected again only by what changed since.
CREATE PROCEDURE cmnCustomerInterestSum_BackDueDate
    @Account int,
    @FromDate datetime,
    @ToDate datetime,
    @SysID int
AS
BEGIN
SET NOCOUNT ON
SELECT CASE WHEN accTransactionHeader.ReferenceType IN (104, 107, 110) THEN 0
            WHEN accTransactionHeader.ReferenceType IN (105, 108, 111) THEN 1
            ELSE 2 END AS Type,
    SUM(accTransactionDetails.Amount * accTransactionDetails.Sign) AS TotInt
FROM accTransactionDetails
    INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId
WHERE (accTransactionDetails.Account = @Account) AND (accTransactionHeader.Status <> 4)
  AND (((accTransactionHeader.SysID = @SysID) AND (accTransactionHeader.ReferenceType IN (104, 105, 106, 107, 108, 109))
        AND (DATEDIFF(day, @FromDate, accTransactionHeader.VoucherDate) >= 0)
        AND (DATEDIFF(day, accTransactionHeader.VoucherDate, @ToDate) >= 0))
    OR ((accTransactionHeader.SysID = 102) AND (accTransactionHeader.ReferenceType IN (110, 111, 112))
        AND (DATEDIFF(day, @FromDate, accTransactionHeader.DueDate) >= 0)
        AND (DATEDIFF(day, accTransactionHeader.DueDate, @ToDate) >= 0)))
GROUP BY CASE WHEN accTransactionHeader.ReferenceType IN (104, 107, 110) THEN 0
              WHEN accTransactionHeader.ReferenceType IN (105, 108, 111) THEN 1
              ELSE 2 END
END
GO
