-- ZALVINIADonor.mdb: donor campaigns, and the customers that donors and their history refer to.
CREATE TABLE Campaigns (
  ID INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT COLLATE NOCASE, StartDate DATETIME,
  deleted BOOLEAN DEFAULT 0);
CREATE TABLE Donors (CustomerID INT);
CREATE TABLE History (CustomerID INT);
