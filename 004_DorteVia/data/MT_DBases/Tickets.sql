-- Tickets.mdb: ticket templates and the objects (text, fields, image) drawn on each.
CREATE TABLE TTemplateIDs (
  anID INTEGER PRIMARY KEY AUTOINCREMENT, TicketTemplateName TEXT COLLATE NOCASE,
  Width DOUBLE, Height DOUBLE, LeftMargin DOUBLE, TopMargin DOUBLE);
CREATE TABLE Tickets (
  TicketTemplateID INT, objTypeID INT, objObjectText TEXT COLLATE NOCASE,
  objLocationX DOUBLE, objLocationY DOUBLE, objSizeWidth DOUBLE, objSizeHeight DOUBLE,
  objFontFace TEXT COLLATE NOCASE, objFontBold BOOLEAN DEFAULT 0, objFontItalic BOOLEAN DEFAULT 0,
  objFontSize SINGLE, objJustify INT, objImage BLOB);
