-- Seed.sql: the plain master data InterestLibrary needs to have something to work on, loaded after
-- Interest.sql into a fresh database. Identity columns are assigned by the database in the order of the
-- inserts below; the comments give the ids that order produces, and later inserts refer to them.
-- Interest types, node defaults and customer interest records are not seeded: the user creates them
-- through the screens (frmInterestAccountTypes, frmInterestNodes, frmCustomersInterest).
-- Dates are written 'yyyymmdd' (midnight), the form SQL Server reads alike under every language setting.

-- Currency 1: Jordanian dinar, 3 decimals, the local currency.
INSERT INTO cmnCurrencies (Currency, Symbol, NumberOfDigits, MidConversionRate) VALUES (1, 'JD', 3, 1)
GO

-- Currency 2: US dollar, 2 decimals, with its defined rates to the dinar (the JD has none: it is 1).
-- No account of the seed chart is in dollars.
INSERT INTO cmnCurrencies (Currency, Symbol, NumberOfDigits, MidConversionRate) VALUES (2, 'USD', 2, 0.709)
INSERT INTO cmnCurrencyRates (Currency, RateType, RateDate, Rate) VALUES (2, 1, '20261101', 0.709)
INSERT INTO cmnCurrencyRates (Currency, RateType, RateDate, Rate) VALUES (2, 1, '20261201', 0.708)
GO

-- Chart 1, the one chart GetChartsOfAccounts lists.
INSERT INTO accChartsOfAccounts (Chart, NameAr, NameEn) VALUES (1, N'الشجرة الرئيسية', 'Main Chart')
GO

-- Voucher type names (accTransactionHeader.VoucherType): 1 receipt, 2 payment, 3 journal, 4 automatic
-- voucher (interest posting), 100 notes (frmCustomersInterest).
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (1, N'سند قبض', 'Receipt Voucher')
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (2, N'سند صرف', 'Payment Voucher')
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (3, N'قيد يومية', 'Journal Voucher')
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (4, N'قيد آلي', 'Auto Journal Voucher')
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (100, N'ملاحظات', 'Notes')
GO
-- 5 the automatic entries of interest corrections (PostInterestCorrection), 6 the automatic vouchers of
-- margin-interest rebates (frmRebatesCalculation): Common.clsAccounting.VoucherTypes AutoEntry and
-- AutoMarginInterstFees.
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (5, N'قيد تعديل آلي', 'Auto Correction Entry')
INSERT INTO accVoucherTypes (VoucherType, NameAr, NameEn) VALUES (6, N'قيد عمولات هامش آلي', 'Auto Margin Interest Voucher')
GO

-- Chart 1: two levels, level 1 = nodes "NN/0000", level 2 = posting accounts "NN/dddd", all in JD.
-- Account ids (identity, in this order):
--   1 11/0000 node  Cash and banks               2 11/0001 Bank current account (cash side of the vouchers)
--   3 12/0000 node  Customers                    4..8 12/1001..12/1005 customer accounts
--   9 13/0000 node  Margin customers            10 13/1005 margin account of customer 1005
--  11 21/0000 node  Accrued interest           12 21/0001 accrued interest receivable (debit interest)
--                                              13 21/0002 accrued interest payable (credit interest)
--                                              14 21/0003 accrued excess commission receivable
--  15 41/0000 node  Revenues                   16 41/0001 interest income
--                                              17 41/0002 excess commission income
--  18 51/0000 node  Expenses                   19 51/0001 interest expense
--                                              20 41/0003 margin interest fees income
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '11/0000', 0, NULL, 1, 1, N'النقد والبنوك', 'Cash and Banks', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '11/0001', 1, 1, 0, 2, N'البنك العربي - حساب جاري', 'Arab Bank - Current Account', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/0000', 0, NULL, 1, 1, N'ذمم العملاء', 'Customers', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/1001', 1001, 3, 0, 2, N'أحمد محمود السالم', 'Ahmad Mahmoud Al-Salem', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/1002', 1002, 3, 0, 2, N'سارة خالد النجار', 'Sara Khaled Al-Najjar', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/1003', 1003, 3, 0, 2, N'محمد يوسف الحسن', 'Mohammad Yousef Al-Hasan', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/1004', 1004, 3, 0, 2, N'شركة الأفق للاستثمار', 'Al-Ofoq Investment Co.', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '12/1005', 1005, 3, 0, 2, N'ليلى عمر الخطيب', 'Layla Omar Al-Khatib', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '13/0000', 0, NULL, 1, 1, N'عملاء التمويل على الهامش', 'Margin Customers', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '13/1005', 1005, 9, 0, 2, N'ليلى عمر الخطيب - هامش', 'Layla Omar Al-Khatib - Margin', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '21/0000', 0, NULL, 1, 1, N'الفوائد والعمولات المستحقة', 'Accrued Interest and Commissions', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '21/0001', 1, 11, 0, 2, N'فوائد مستحقة وغير مقبوضة', 'Accrued Interest Receivable', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '21/0002', 2, 11, 0, 2, N'فوائد مستحقة وغير مدفوعة', 'Accrued Interest Payable', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '21/0003', 3, 11, 0, 2, N'عمولات تجاوز مستحقة وغير مقبوضة', 'Accrued Excess Commissions Receivable', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '41/0000', 0, NULL, 1, 1, N'الإيرادات', 'Revenues', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '41/0001', 1, 15, 0, 2, N'إيراد الفوائد', 'Interest Income', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '41/0002', 2, 15, 0, 2, N'إيراد عمولات التجاوز', 'Excess Commission Income', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '51/0000', 0, NULL, 1, 1, N'المصاريف', 'Expenses', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '51/0001', 1, 18, 0, 2, N'مصروف الفوائد', 'Interest Expense', 1)
INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency)
VALUES (1, '41/0003', 3, 15, 0, 2, N'إيراد فوائد التمويل على الهامش', 'Margin Interest Fees Income', 1)
GO

-- The account mapping of market 1 (cmnMarketAccounts.accountType = Common.clsASEMarketAccounts codes):
-- 1 margin node 13/0000 (9), 2 investor node, the node of the margin investors' accounts that
-- frmCustomersInterest holds to the margin rates, 13/0000 (9), 4 margin fees income account 41/0003 (20).
INSERT INTO cmnMarketAccounts (market, accountType, Account, AccountIsNode, CreateChildAccout) VALUES (1, 1, 9, 1, 0)
INSERT INTO cmnMarketAccounts (market, accountType, Account, AccountIsNode, CreateChildAccout) VALUES (1, 2, 9, 1, 0)
INSERT INTO cmnMarketAccounts (market, accountType, Account, AccountIsNode, CreateChildAccout) VALUES (1, 4, 20, 0, 0)
GO

-- Customers 1..5 (ids), numbers 1001..1005; customer 5 also has the margin account 13/1005.
INSERT INTO brkCustomers (AccountNumber) VALUES (1001)
INSERT INTO brkCustomers (AccountNumber) VALUES (1002)
INSERT INTO brkCustomers (AccountNumber) VALUES (1003)
INSERT INTO brkCustomers (AccountNumber) VALUES (1004)
INSERT INTO brkCustomers (AccountNumber) VALUES (1005)
GO

-- Customer 5 finances on margin at 9% a year.
INSERT INTO cmnMarginCustomers (Customer, Interest) VALUES (5, 9)
GO

-- Portfolio type 1: margin financing, with its rebate ranges (trading volume in JD -> rate in percent).
INSERT INTO prtPortfolioTypes (PorfolioType, DescriptionAr, DescriptionEn) VALUES (1, N'تمويل على الهامش', 'Margin Financing')
INSERT INTO cmnInterestRebatesRanges (AccountType, FromVolume, ToVolume, Rate) VALUES (1, 0, 50000, 9)
INSERT INTO cmnInterestRebatesRanges (AccountType, FromVolume, ToVolume, Rate) VALUES (1, 50000, 250000, 8)
INSERT INTO cmnInterestRebatesRanges (AccountType, FromVolume, ToVolume, Rate) VALUES (1, 250000, 1000000000, 7)
GO

-- Customer 5's trades in November 2026 (JD): regular trades 15000 and 20000, one block deal 30000; 65000 in
-- all, the 8% range.
INSERT INTO brkCustomerTrades (Customer, TradeDate, Amount, IsDeal) VALUES (5, '20261112', 15000, 0)
INSERT INTO brkCustomerTrades (Customer, TradeDate, Amount, IsDeal) VALUES (5, '20261120', 20000, 0)
INSERT INTO brkCustomerTrades (Customer, TradeDate, Amount, IsDeal) VALUES (5, '20261126', 30000, 1)
GO

-- Posted vouchers (Status 2) in chart 1, entered on their value date, each customer line balanced by the
-- bank account 2 (11/0001). Sign +1 credit, -1 debit. transId (identity) = the order below.
--   transId date        voucher        customer account         amount  customer side
--    1      2026-11-01  receipt 1      4  12/1001 deposit        10000   credit
--    2      2026-11-02  payment 1      5  12/1002 withdrawal      5000   debit
--    3      2026-11-03  receipt 2      6  12/1003 deposit         3000   credit
--    4      2026-11-05  payment 2      7  12/1004 withdrawal     12000   debit
--    5      2026-11-10  receipt 3      8  12/1005 deposit        20000   credit
--    6      2026-11-12  payment 3     10  13/1005 margin buy     15000   debit
--    7      2026-11-16  payment 4      6  12/1003 withdrawal      8000   debit
--    8      2026-11-20  payment 5      4  12/1001 withdrawal      2500   debit
--    9      2026-11-25  receipt 4      5  12/1002 deposit         1000   credit
--   10      2026-11-30  receipt 5     10  13/1005 repayment       3000   credit
--   11      2026-12-01  receipt 6      7  12/1004 deposit         4500   credit
--   12      2026-12-02  receipt 7      6  12/1003 deposit         2000   credit
-- Balances after 2026-12-02 (credit positive): 12/1001 +7500, 12/1002 -4000, 12/1003 -3000 (credit 3000
-- until it crossed zero on 2026-11-16), 12/1004 -7500, 12/1005 +20000, 13/1005 -12000, bank 11/0001 -1000.
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261101', 1, 1, '20261101', 0, N'إيداع نقدي', 'Cash deposit', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261102', 2, 1, '20261102', 0, N'سحب نقدي', 'Cash withdrawal', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261103', 1, 2, '20261103', 0, N'إيداع نقدي', 'Cash deposit', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261105', 2, 2, '20261105', 0, N'سحب بشيك', 'Cheque withdrawal', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261110', 1, 3, '20261110', 0, N'حوالة واردة', 'Incoming transfer', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261112', 2, 3, '20261112', 0, N'تمويل شراء أسهم على الهامش', 'Margin purchase financing', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261116', 2, 4, '20261116', 0, N'حوالة صادرة', 'Outgoing transfer', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261120', 2, 5, '20261120', 0, N'سحب نقدي', 'Cash withdrawal', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261125', 1, 4, '20261125', 0, N'إيداع نقدي', 'Cash deposit', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261130', 1, 5, '20261130', 0, N'سداد جزئي لتمويل الهامش', 'Margin financing repayment', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261201', 1, 6, '20261201', 0, N'إيداع بشيك', 'Cheque deposit', 0, 2, 0, 1)
INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts)
VALUES ('20261202', 1, 7, '20261202', 0, N'إيداع نقدي', 'Cash deposit', 0, 2, 0, 1)
GO

INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (1, 10000, 1, N'إيداع نقدي', 'Cash deposit', 4, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (1, 10000, -1, N'إيداع نقدي', 'Cash deposit', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (2, 5000, -1, N'سحب نقدي', 'Cash withdrawal', 5, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (2, 5000, 1, N'سحب نقدي', 'Cash withdrawal', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (3, 3000, 1, N'إيداع نقدي', 'Cash deposit', 6, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (3, 3000, -1, N'إيداع نقدي', 'Cash deposit', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (4, 12000, -1, N'سحب بشيك', 'Cheque withdrawal', 7, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (4, 12000, 1, N'سحب بشيك', 'Cheque withdrawal', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (5, 20000, 1, N'حوالة واردة', 'Incoming transfer', 8, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (5, 20000, -1, N'حوالة واردة', 'Incoming transfer', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (6, 15000, -1, N'تمويل شراء أسهم على الهامش', 'Margin purchase financing', 10, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (6, 15000, 1, N'تمويل شراء أسهم على الهامش', 'Margin purchase financing', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (7, 8000, -1, N'حوالة صادرة', 'Outgoing transfer', 6, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (7, 8000, 1, N'حوالة صادرة', 'Outgoing transfer', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (8, 2500, -1, N'سحب نقدي', 'Cash withdrawal', 4, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (8, 2500, 1, N'سحب نقدي', 'Cash withdrawal', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (9, 1000, 1, N'إيداع نقدي', 'Cash deposit', 5, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (9, 1000, -1, N'إيداع نقدي', 'Cash deposit', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (10, 3000, 1, N'سداد جزئي لتمويل الهامش', 'Margin financing repayment', 10, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (10, 3000, -1, N'سداد جزئي لتمويل الهامش', 'Margin financing repayment', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (11, 4500, 1, N'إيداع بشيك', 'Cheque deposit', 7, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (11, 4500, -1, N'إيداع بشيك', 'Cheque deposit', 2, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (12, 2000, 1, N'إيداع نقدي', 'Cash deposit', 6, 1)
INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (12, 2000, -1, N'إيداع نقدي', 'Cash deposit', 2, 1)
GO

-- The settings row (English screens, chart 1, account numbers "NN/dddd", market 1 and its margin portfolio
-- type 1, the margin mapping code) and the business days:
-- 14 December 2026 closed, 15 December 2026 open (the current business date).
INSERT INTO cmnSystemSettings (CurentLanguage, DefaultChartOfAccount, AccountSeperator, AccountLength, Curr_Degits, ASE_Market, MarginAccount_Type, DefaultMarketID, Firm, FirmEn)
VALUES (1, 1, '/', 4, 3, 1, 1, 1, N'شركة الوساطة المالية', 'Brokerage Company')
INSERT INTO cmnSystemDays (SystemDate, Status) VALUES ('20261214', 2)
INSERT INTO cmnSystemDays (SystemDate, Status) VALUES ('20261215', 1)
GO

-- User 1 holds every permission the screens ask for; user 2 holds none.
INSERT INTO cmnUsers (UserId, UserName) VALUES (1, 'admin')
INSERT INTO cmnUsers (UserId, UserName) VALUES (2, 'clerk')
INSERT INTO cmnUserPermissions (UserId, ProcedureId, PermissionType) VALUES (1, 524288, 2)
INSERT INTO cmnUserPermissions (UserId, ProcedureId, PermissionType) VALUES (1, 65536, 2)
INSERT INTO cmnUserPermissions (UserId, ProcedureId, PermissionType) VALUES (1, 32768, 2)
INSERT INTO cmnUserPermissions (UserId, ProcedureId, PermissionType) VALUES (1, 1, 1)
GO
