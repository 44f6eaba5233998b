-- Customer.mdb: the customers (theCustomers, as in an empty customer database), the licence key,
-- users, card-gateway settings and customer groups. Text compares without regard to case, as in
-- Jet; DATETIME, BOOLEAN and CURRENCY columns come back to the program as Date, Boolean and Decimal.
.read MT_CustomerDB.sql
CREATE TABLE TheKey (AccessCode TEXT COLLATE NOCASE, RenewalKey TEXT COLLATE NOCASE);
-- One row with no key in it: the program issues its own grace key on its first start.
INSERT INTO TheKey (AccessCode, RenewalKey) VALUES (NULL, NULL);

CREATE TABLE ZALVINIA_Users (
  ID INTEGER PRIMARY KEY AUTOINCREMENT,
  Username TEXT COLLATE NOCASE, Password TEXT COLLATE NOCASE, Level TEXT COLLATE NOCASE,
  AccessRights TEXT COLLATE NOCASE, screenLeft INT, screenTop INT,
  printReceipt TEXT COLLATE NOCASE, printMail TEXT COLLATE NOCASE,
  lastProject TEXT COLLATE NOCASE, useMatrix TEXT COLLATE NOCASE);

CREATE TABLE Verisign (
  hostName TEXT COLLATE NOCASE, hostPortNum INT,
  PWD TEXT COLLATE NOCASE, USER TEXT COLLATE NOCASE, PARTNER TEXT COLLATE NOCASE);

CREATE TABLE GroupText (
  Group1Text TEXT COLLATE NOCASE, Group2Text TEXT COLLATE NOCASE, Group3Text TEXT COLLATE NOCASE,
  Group4Text TEXT COLLATE NOCASE, Group5Text TEXT COLLATE NOCASE, Group6Text TEXT COLLATE NOCASE);
INSERT INTO GroupText VALUES ('Group 1', 'Group 2', 'Group 3', 'Group 4', 'Group 5', 'Group 6');
