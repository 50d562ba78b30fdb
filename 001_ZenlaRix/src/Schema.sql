-- Schema of the asset register's database, for SQLite (the data runtime stand-in runs the
-- adapters' SQL on SQLite). One table per table that the adapters of this folder read or write,
-- named and typed as their SQL uses them: identity keys as INTEGER PRIMARY KEY AUTOINCREMENT,
-- text as TEXT, bit as INTEGER 0/1, dates as DATETIME, money and decimals as NUMERIC, binary as
-- BLOB; foreign keys as the adapters' integrity and delete checks show them.

CREATE TABLE [eaSite] (
    [SiteID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [SiteName] TEXT,
    [SiteDescription] TEXT,
    [SiteNotes] TEXT,
    [SiteIsActive] INTEGER
);

CREATE TABLE [eaLocation] (
    [LocationID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [LocationName] TEXT,
    [LocationDescription] TEXT,
    [LocationNotes] TEXT,
    [LocationIsActive] INTEGER,
    [SiteID] INTEGER,
    FOREIGN KEY ([SiteID]) REFERENCES [eaSite] ([SiteID])
);
