-- SampleData.ddb: the data behind every "Sample" connection (the SAMPLE panels and report).
-- The build runs this through sqlite3 into the output folder (the Jet stand-in keeps .ddb files
-- in SQLite). Dates are relative to the day of the build: today, earlier this year, and the last
-- two years, stored as 'yyyy-MM-dd HH:mm:ss' like every date the stand-in writes.
-- Each row gives its date as two date modifiers applied to the start of today.

CREATE TABLE tblCustomer (strCustomerID NVARCHAR(10) COLLATE NOCASE, strCompanyName NVARCHAR(50) COLLATE NOCASE,
  strCustomerType NVARCHAR(20) COLLATE NOCASE, strFirstName NVARCHAR(30) COLLATE NOCASE, strLastName NVARCHAR(30) COLLATE NOCASE,
  strAddress NVARCHAR(50) COLLATE NOCASE, strCity NVARCHAR(30) COLLATE NOCASE, strState NVARCHAR(10) COLLATE NOCASE,
  strZip NVARCHAR(10) COLLATE NOCASE, strCountry NVARCHAR(30) COLLATE NOCASE, strPhone NVARCHAR(20) COLLATE NOCASE,
  strEmail NVARCHAR(50) COLLATE NOCASE, strWebsite NVARCHAR(50) COLLATE NOCASE);
INSERT INTO tblCustomer VALUES
  ('C001', 'Acme Supply', 'Wholesale', 'Ann', 'Baker', '12 Main St', 'Springfield', 'IL', '62701', 'USA', '217-555-0101', 'ann@acme.example', 'http://acme.example'),
  ('C002', 'Blue River Foods', 'Retail', 'Carl', 'Dunn', '400 River Rd', 'Madison', 'WI', '53703', 'USA', '608-555-0102', 'carl@blueriver.example', 'http://blueriver.example'),
  ('C003', 'Cedar Hardware', 'Retail', 'Dana', 'Evans', '9 Oak Ave', 'Columbus', 'OH', '43004', 'USA', '614-555-0103', 'dana@cedar.example', 'http://cedar.example'),
  ('C004', 'Delta Farms', 'Wholesale', 'Eli', 'Frost', '77 County Rd', 'Ames', 'IA', '50010', 'USA', '515-555-0104', 'eli@deltafarms.example', 'http://deltafarms.example');

CREATE TABLE tblInvoice (dtmDate DATETIME, strOrderNumber NVARCHAR(20) COLLATE NOCASE, strCustomerID NVARCHAR(10) COLLATE NOCASE,
  strCompanyName NVARCHAR(50) COLLATE NOCASE, dblTotal FLOAT, dblAmountPaid FLOAT, dblAmountDue FLOAT, ysnPosted BIT, ysnPaid BIT);
INSERT INTO tblInvoice SELECT datetime('now', 'localtime', 'start of day', column1, column2), column3, column4, column5, column6, column7, column6 - column7, column8, column7 = column6
FROM (VALUES
  ('+0 days', '+0 days', 'SO-1001', 'C001', 'Acme Supply', 1250.00, 0, 1),
  ('start of year', '+0 days', 'SO-1002', 'C002', 'Blue River Foods', 830.50, 830.50, 1),
  ('start of month', '+0 days', 'SO-1003', 'C003', 'Cedar Hardware', 2140.00, 1000.00, 1),
  ('-1 years', '+0 days', 'SO-0901', 'C004', 'Delta Farms', 3100.00, 3100.00, 1),
  ('-1 years', '-4 months', 'SO-0902', 'C001', 'Acme Supply', 975.25, 975.25, 1),
  ('-2 years', '+0 days', 'SO-0801', 'C002', 'Blue River Foods', 1560.00, 1560.00, 1),
  ('-2 years', '+3 months', 'SO-0802', 'C003', 'Cedar Hardware', 420.00, 0, 0));

CREATE TABLE tblAR (dtmOrderDate DATETIME, strCompanyName NVARCHAR(50) COLLATE NOCASE, ysnIsPaid BIT, dblOrderAmount FLOAT);
INSERT INTO tblAR SELECT datetime('now', 'localtime', 'start of day', column1, column2), column3, column4, column5
FROM (VALUES
  ('+0 days', '+0 days', 'Acme Supply', 0, 1250.00),
  ('start of year', '+0 days', 'Blue River Foods', 1, 830.50),
  ('start of month', '+0 days', 'Cedar Hardware', 0, 2140.00),
  ('-1 years', '+0 days', 'Delta Farms', 1, 3100.00),
  ('-1 years', '-4 months', 'Acme Supply', 1, 975.25),
  ('-2 years', '+0 days', 'Blue River Foods', 1, 1560.00));

CREATE TABLE tblOrder (dtmDate DATETIME, strOrderNumber NVARCHAR(20) COLLATE NOCASE, dblOrderTotal FLOAT);
INSERT INTO tblOrder SELECT datetime('now', 'localtime', 'start of day', column1, column2), column3, column4
FROM (VALUES
  ('+0 days', '+0 days', 'SO-1001', 1250.00),
  ('start of year', '+0 days', 'SO-1002', 830.50),
  ('start of month', '+0 days', 'SO-1003', 2140.00),
  ('-1 years', '+0 days', 'SO-0901', 3100.00),
  ('-1 years', '-4 months', 'SO-0902', 975.25),
  ('-2 years', '+0 days', 'SO-0801', 1560.00));

CREATE TABLE tblGL (dtmDate DATETIME, strAccountType NVARCHAR(20) COLLATE NOCASE, dblDebit FLOAT, dblCredit FLOAT);
INSERT INTO tblGL SELECT datetime('now', 'localtime', 'start of day', column1, column2), column3, column4, column5
FROM (VALUES
  ('+0 days', '+0 days', 'Expense', 640.00, 0),
  ('start of year', '+0 days', 'Expense', 410.00, 25.00),
  ('start of year', '+0 days', 'Revenue', 0, 830.50),
  ('-1 years', '+0 days', 'Expense', 1200.00, 0),
  ('-1 years', '-4 months', 'Expense', 380.00, 0),
  ('-2 years', '+0 days', 'Expense', 905.00, 55.00));
