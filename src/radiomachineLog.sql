-- radiomachineLog.mdb, the play log: a SQLite file standing in for the Jet one
-- (stubs/OleDb.vb opens it through Mono.Data.Sqlite). Made by: sqlite3 radiomachineLog.mdb < radiomachineLog.sql
-- time_played is DATETIME so it reads back as Date; it is stored as text
-- "yyyy-MM-dd HH:mm:ss[.fffffff]", so text comparison orders it by time.
BEGIN TRANSACTION;

-- One row per play; type is 'song', 'Commercial', 'Station_ID', ...
CREATE TABLE Tracks_played (
    [name]        TEXT COLLATE NOCASE,
    [artist]      TEXT COLLATE NOCASE,
    [album]       TEXT COLLATE NOCASE,
    [type]        TEXT COLLATE NOCASE,
    [advertiser]  TEXT COLLATE NOCASE,
    [time_played] DATETIME
);

COMMIT;
