-- The schema of InStockMargins.mdb, the in-stock margins file the updater seeds next to LorroTec.exe: an SQLite file
-- opened through the Jet/OLE DB stand-in (stubs/Jet). No code of the first commit reads it; its one table holds
-- the columns of the in-stock margins list (fm1.ContactAndMarginReports.vb radbtnInStockMargins_CheckedChanged), whose report it feeds.
-- The shipped InStockMargins.mdb is this schema with no rows:
--     sqlite3 InStockMargins.mdb < InStockMargins.sql

CREATE TABLE InStockMargins (
    StockNumber INT NOT NULL PRIMARY KEY,
    PurchaseDate DATETIME,
    Reg TEXT,
    MakeAndModel TEXT,
    SIV DECIMAL,
    TradePrice DECIMAL,
    TradeMargin DECIMAL,
    RetailPrice DECIMAL,
    RetailMargin DECIMAL
);
