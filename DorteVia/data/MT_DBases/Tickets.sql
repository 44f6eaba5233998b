-- Tickets.mdb: ticket templates and the objects (text, fields, image) drawn on each.
CREATE TABLE TTemplateIDs (
  anID INTEGER PRIMARY KEY AUTOINCREMENT, TicketTemplateName TEXT COLLATE NOCASE,
  Width DOUBLE, Height DOUBLE, LeftMargin DOUBLE, TopMargin DOUBLE);
-- An image row (doImageInsert) sets no font or justification: '' and 0, so printing reads it as empty text.
CREATE TABLE Tickets (
  TicketTemplateID INT, objTypeID INT, objObjectText TEXT COLLATE NOCASE,
  objLocationX DOUBLE, objLocationY DOUBLE, objSizeWidth DOUBLE, objSizeHeight DOUBLE,
  objFontFace TEXT COLLATE NOCASE DEFAULT '', objFontBold BOOLEAN DEFAULT 0, objFontItalic BOOLEAN DEFAULT 0,
  objFontSize SINGLE DEFAULT 0, objJustify INT DEFAULT 0, objImage BLOB);
-- The two shipped templates, at list positions 0 and 1 (the editor refuses to delete them; frmShows
-- leaves ENVELOPE TICKET out of a show's choices). Sizes and margins in inches; object positions and
-- box sizes in twips from the ticket's top-left; objTypeID = DorteViaMODULE objType* (1 show name,
-- 2 performance date, 3 seat, 4 time, 5 section, 6 price, 7 customer name, 8/9 address lines,
-- 10 city and state, 11 zip); objJustify 0 left, 2 centre.
INSERT INTO TTemplateIDs (anID, TicketTemplateName, Width, Height, LeftMargin, TopMargin) VALUES
  (1, 'DEFAULT', 5.5, 2, 0, 0), (2, 'ENVELOPE TICKET', 6.5, 3.625, 0, 0);
INSERT INTO Tickets (TicketTemplateID, objTypeID, objObjectText, objLocationX, objLocationY, objSizeWidth,
  objSizeHeight, objFontFace, objFontBold, objFontItalic, objFontSize, objJustify) VALUES
  (1, 1, 'This Shows Name', 360, 240, 7200, 405, 'Arial', 1, 0, 14, 2),
  (1, 2, 'Sunday, September 24, 2004', 360, 960, 3600, 315, 'Arial', 0, 0, 10, 0),
  (1, 4, '8:00PM', 360, 1320, 1800, 315, 'Arial', 0, 0, 10, 0),
  (1, 5, 'Right Rear', 4320, 960, 3240, 315, 'Arial', 0, 0, 10, 0),
  (1, 3, 'AA 101', 4320, 1320, 3240, 345, 'Arial', 1, 0, 12, 0),
  (1, 6, '$$$.$$', 360, 2040, 1800, 345, 'Arial', 1, 0, 12, 0),
  (2, 7, 'TheCustomer HisName', 2880, 1800, 4320, 315, 'Arial', 0, 0, 10, 0),
  (2, 8, 'Addr Line1', 2880, 2100, 4320, 315, 'Arial', 0, 0, 10, 0),
  (2, 9, 'Addr Line2', 2880, 2400, 4320, 315, 'Arial', 0, 0, 10, 0),
  (2, 10, 'TheCity and TheState', 2880, 2700, 3000, 315, 'Arial', 0, 0, 10, 0),
  (2, 11, 'Zip code', 5940, 2700, 1200, 315, 'Arial', 0, 0, 10, 0);
