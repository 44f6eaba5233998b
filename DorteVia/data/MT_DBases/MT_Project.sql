-- MT_Project.mdb: the seat-plan workshop and the template of every project. New Project copies
-- this file to Projects\<name>.mdb (and drops SEAT_PLAN there), so it holds both the templates
-- that are copied per plan, show and performance and the project tables with their first rows.

-- Seat plans: names, sections, and the work tables frmMakeSC fills and copies per plan
-- (SEAT_PLAN_<plan>, SC_<PLAN>_0, SC_PKG_<plan>).
CREATE TABLE SeatPlans (planName TEXT COLLATE NOCASE);
CREATE TABLE TheaterSections (SectionID INTEGER PRIMARY KEY AUTOINCREMENT, SectionDesc TEXT COLLATE NOCASE);
CREATE TABLE SEAT_PLAN (
  Seats TEXT COLLATE NOCASE, KnownAs TEXT COLLATE NOCASE, Owner INT, PurchCategory INT,
  AmountPaid CURRENCY, PriceModel INT, AisleIndicator INT, SectionID INT);
CREATE TABLE SC_Show_0 (
  Seats TEXT COLLATE NOCASE, KnownAs TEXT COLLATE NOCASE, Owner INT, PurchCategory INT,
  AmountPaid CURRENCY, PriceModel INT, AisleIndicator INT, SectionID INT);
CREATE TABLE SC_PKG (
  Seats TEXT COLLATE NOCASE, KnownAs TEXT COLLATE NOCASE, PriceModel INT, AisleIndicator INT,
  SectionID INT);

-- Templates a show copies: its performances ([<show>]), scans (SCAN_<NN>) and price models.
CREATE TABLE MT_Show (
  PerfID INTEGER PRIMARY KEY AUTOINCREMENT, Performances DATETIME,
  GeneralAdmission BOOLEAN DEFAULT 0, InternetSale BOOLEAN DEFAULT 0);
CREATE TABLE SCAN (
  ID INTEGER PRIMARY KEY AUTOINCREMENT, last TEXT COLLATE NOCASE, first TEXT COLLATE NOCASE,
  origDateSold TEXT COLLATE NOCASE, KnownAs TEXT COLLATE NOCASE, ShowID INT, PerfID INT);
CREATE TABLE PriceModels (
  ModelID INT, Description TEXT COLLATE NOCASE,
  Category1 CURRENCY, Category2 CURRENCY, Category3 CURRENCY, Category4 CURRENCY, Category5 CURRENCY,
  Category6 CURRENCY, Category7 CURRENCY, Category8 CURRENCY, Category9 CURRENCY,
  AllocAmount1 CURRENCY, AllocAmount2 CURRENCY, AllocAmount3 CURRENCY, AllocAmount4 CURRENCY,
  AllocAmount5 CURRENCY, AllocAmount6 CURRENCY, AllocAmount7 CURRENCY, AllocAmount8 CURRENCY,
  AllocAmount9 CURRENCY);
CREATE TABLE PrModelCategoryNames (
  IsInPkg BOOLEAN DEFAULT 0,
  Category1Name TEXT COLLATE NOCASE, Category2Name TEXT COLLATE NOCASE, Category3Name TEXT COLLATE NOCASE,
  Category4Name TEXT COLLATE NOCASE, Category5Name TEXT COLLATE NOCASE, Category6Name TEXT COLLATE NOCASE,
  Category7Name TEXT COLLATE NOCASE, Category8Name TEXT COLLATE NOCASE, Category9Name TEXT COLLATE NOCASE);

-- The project's own tables.
CREATE TABLE theShows (
  ShowID INTEGER PRIMARY KEY AUTOINCREMENT, theShows TEXT COLLATE NOCASE,
  ShowTicketName TEXT COLLATE NOCASE, ShowTicketTemplateID INT, SeatPlanName TEXT COLLATE NOCASE,
  ShowTicketField1 TEXT COLLATE NOCASE, ShowTicketField2 TEXT COLLATE NOCASE,
  ShowTicketField3 TEXT COLLATE NOCASE, ShowTicketField4 TEXT COLLATE NOCASE,
  GoesOnSale DATETIME, useALWAYSFEE BOOLEAN DEFAULT 0,
  InternetLine1 TEXT COLLATE NOCASE, InternetLine2 TEXT COLLATE NOCASE,
  InternetGroup1 TEXT COLLATE NOCASE, InternetGroup2 TEXT COLLATE NOCASE, InternetGroup3 TEXT COLLATE NOCASE);
CREATE TABLE Financials (
  THEID INTEGER PRIMARY KEY AUTOINCREMENT, Show TEXT COLLATE NOCASE, FullShowName TEXT COLLATE NOCASE,
  Performance TEXT COLLATE NOCASE, Seat TEXT COLLATE NOCASE, TransactionType TEXT COLLATE NOCASE,
  Memo TEXT COLLATE NOCASE, CustomerID INT, Timestamp DATETIME, TimestampUpdate DATETIME,
  PurchCategory INT, AmountThisSeat CURRENCY, DiscountAmt CURRENCY, TotalForSale CURRENCY);
CREATE TABLE PackageNames (PackageID INTEGER PRIMARY KEY AUTOINCREMENT, PackageName TEXT COLLATE NOCASE);
CREATE TABLE Packages (PackageID INT, ShowName TEXT COLLATE NOCASE, PerfID INT);

-- Card types and service charges; ALWAYS (per ticket) and MAILINGFEE (per sale) are fixed rows.
CREATE TABLE ServiceCharges (
  CardType TEXT COLLATE NOCASE, ServiceChargeType INT, ServiceChargeAmt CURRENCY,
  Use_CID BOOLEAN DEFAULT 0);
INSERT INTO ServiceCharges VALUES ('ALWAYS', 0, 0, 0), ('MAILINGFEE', 2, 0, 0);

-- The media-source matrix: row 1 holds the ten headings, rows 2-11 the sources under them.
CREATE TABLE MediaSources (
  ID INTEGER PRIMARY KEY AUTOINCREMENT,
  MediaSource1 TEXT COLLATE NOCASE DEFAULT '', MediaSource2 TEXT COLLATE NOCASE DEFAULT '',
  MediaSource3 TEXT COLLATE NOCASE DEFAULT '', MediaSource4 TEXT COLLATE NOCASE DEFAULT '',
  MediaSource5 TEXT COLLATE NOCASE DEFAULT '', MediaSource6 TEXT COLLATE NOCASE DEFAULT '',
  MediaSource7 TEXT COLLATE NOCASE DEFAULT '', MediaSource8 TEXT COLLATE NOCASE DEFAULT '',
  MediaSource9 TEXT COLLATE NOCASE DEFAULT '', MediaSource10 TEXT COLLATE NOCASE DEFAULT '');
INSERT INTO MediaSources (ID) VALUES (1), (2), (3), (4), (5), (6), (7), (8), (9), (10), (11);

-- Comp seat categories, switched off until frmCSA turns them on.
CREATE TABLE CSA (useCSA BOOLEAN DEFAULT 0);
INSERT INTO CSA (useCSA) VALUES (0);
CREATE TABLE CSCategories (CSCatID INTEGER PRIMARY KEY AUTOINCREMENT, CSCategories TEXT COLLATE NOCASE);
