-- Coupons.mdb: discount codes of all projects and the performances each applies to.
CREATE TABLE theCoupons (
  couponID INTEGER PRIMARY KEY AUTOINCREMENT,
  couponNumber TEXT COLLATE NOCASE, couponValue TEXT COLLATE NOCASE, couponExpires DATETIME,
  couponApplys TEXT COLLATE NOCASE, Project TEXT COLLATE NOCASE, couponActive BOOLEAN DEFAULT 0);
CREATE TABLE thePerfs (couponID INT, showID INT, perfID INT);
