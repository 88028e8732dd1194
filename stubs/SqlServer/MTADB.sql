-- Stand-in for the SQL Server database MTADB: the tables LorroTec uses on that server, as SQLite DDL.
-- The SQL Server stand-in (SqlServer.exe) runs this when its database file is absent.
-- The licence tables (authorisations) are deliberately absent: the stand-in refuses every statement on them.

CREATE TABLE UserPasswords (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    DealerId int,
    CompanyName nvarchar(100),
    VRN nvarchar(50),
    CreatedOn datetime,
    EmailAddress nvarchar(100),
    Password nvarchar(50),
    CashBookPassword nvarchar(50)
);

CREATE TABLE VATSubmissions (
    DealerID int NOT NULL PRIMARY KEY,
    CompanyName nvarchar(100),
    EmailAddress nvarchar(100),
    CreationDate datetime,
    LastVATSubmission datetime,
    VRN nvarchar(50)
);

-- The online log that AddLogOnLine(Message, MoreInfo, Code, UserID) writes; LogDate is filled by the server.
CREATE TABLE MTAlog (
    LogDate datetime DEFAULT (datetime('now', 'localtime')),
    Message ntext,
    MoreInfo ntext,
    Code int,
    UserID int
);
