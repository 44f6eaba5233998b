-- Transactions.mdb: the log of sign-ins.
CREATE TABLE Transactions (
  Timestamp DATETIME, TransType TEXT COLLATE NOCASE,
  LoginLevel TEXT COLLATE NOCASE, LoginName TEXT COLLATE NOCASE);
