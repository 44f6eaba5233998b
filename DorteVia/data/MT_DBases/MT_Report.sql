-- MT_Report.mdb: the empty report that frmValidateCust copies to the program's Reports\Report.mdb.
CREATE TABLE Fields (Field1 TEXT COLLATE NOCASE);
