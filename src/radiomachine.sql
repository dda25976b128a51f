-- radiomachine.mdb, the program's main database: a SQLite file standing in for the Jet one
-- (stubs/OleDb.vb opens it through Mono.Data.Sqlite). Made by: sqlite3 radiomachine.mdb < radiomachine.sql
-- Declared types make Mono.Data.Sqlite read back what Jet gave: YESNO -> Boolean,
-- DATETIME -> Date, INT -> Integer, INTEGER (auto-number keys) -> Long, TEXT -> String.
-- Text compares without regard to case, as in Jet (COLLATE NOCASE).
BEGIN TRANSACTION;

-- The code reads the first three rows by position: autodj, tooltips, adminpw. Search paths
-- follow as rows with option 'searchpath'. Rows come back in autonumber order.
CREATE TABLE options (
    [option]     TEXT COLLATE NOCASE,
    [value]      TEXT COLLATE NOCASE,
    [autonumber] INTEGER PRIMARY KEY AUTOINCREMENT
);
INSERT INTO options ([option], [value]) VALUES ('autodj', 'off');
INSERT INTO options ([option], [value]) VALUES ('tooltips', 'on');
INSERT INTO options ([option], [value]) VALUES ('adminpw', '');

CREATE TABLE Tracks (
    [Index]      INTEGER PRIMARY KEY AUTOINCREMENT,
    [Name]       TEXT COLLATE NOCASE,
    [Artist]     TEXT COLLATE NOCASE,
    [Album]      TEXT COLLATE NOCASE,
    [Genre]      TEXT COLLATE NOCASE,
    [RecordYear] TEXT COLLATE NOCASE,
    [Time]       INT,
    [FileName]   TEXT COLLATE NOCASE
);

-- Tracks added to playlists; playlist is the playlist_number.
CREATE TABLE tracks_1 (
    [Index]      INTEGER PRIMARY KEY AUTOINCREMENT,
    [Name]       TEXT COLLATE NOCASE,
    [Artist]     TEXT COLLATE NOCASE,
    [Album]      TEXT COLLATE NOCASE,
    [Genre]      TEXT COLLATE NOCASE,
    [RecordYear] TEXT COLLATE NOCASE,
    [Time]       INT,
    [FileName]   TEXT COLLATE NOCASE,
    [playlist]   INT
);

-- One row per track of a playlist (Tracks is the file name, Playlists the playlist_number).
-- [index] keeps the order the rows were written in: a row inserted without one gets its rowid,
-- which is above every row already there.
CREATE TABLE tracks_playlists (
    [Tracks]    TEXT COLLATE NOCASE NOT NULL,
    [Playlists] INT NOT NULL,
    [index]     INT,
    PRIMARY KEY ([Tracks], [Playlists])
);
CREATE TRIGGER tracks_playlists_index AFTER INSERT ON tracks_playlists
WHEN NEW.[index] IS NULL
BEGIN
    UPDATE tracks_playlists SET [index] = NEW.rowid WHERE rowid = NEW.rowid;
END;

CREATE TABLE playlists (
    [playlist_number]      INT PRIMARY KEY NOT NULL,
    [playlist_name]        TEXT COLLATE NOCASE,
    [playlist_description] TEXT COLLATE NOCASE,
    [auto_play]            YESNO NOT NULL DEFAULT 0,
    [start_time]           DATETIME,
    [duration]             INT,
    [shuffle]              YESNO NOT NULL DEFAULT 0,
    [passwd]               TEXT
);

CREATE TABLE Productions (
    [Index]      INTEGER PRIMARY KEY AUTOINCREMENT,
    [Name]       TEXT COLLATE NOCASE,
    [Type]       TEXT COLLATE NOCASE,
    [Advertiser] TEXT COLLATE NOCASE,
    [FileName]   TEXT COLLATE NOCASE
);

-- All tracks, library and playlist ones, as Playlists.vb joins them with tracks_playlists.
CREATE VIEW union_tracks AS
    SELECT [Name], [Artist], [Album], [Genre], [RecordYear], [Time], [FileName] FROM Tracks
    UNION
    SELECT [Name], [Artist], [Album], [Genre], [RecordYear], [Time], [FileName] FROM tracks_1;

COMMIT;
