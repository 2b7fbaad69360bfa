-- The tables the program reads. Cache database: sqlite3 caches.cdb < caches.sql
-- A place database <country>.sqlite in the place folder needs only the table Places.
CREATE TABLE CachesAll (
    Code TEXT PRIMARY KEY,
    Name TEXT,
    Latitude REAL,
    Longitude REAL,
    CorrectedLatitude REAL,
    CorrectedLongitude REAL,
    Found INTEGER DEFAULT 0,
    DNF INTEGER DEFAULT 0,
    FoundByMeDate TEXT,
    DNFDate TEXT,
    UserNote TEXT
);
CREATE TABLE CacheMemo (
    Code TEXT PRIMARY KEY,
    UserNote TEXT
);
-- col_1 country, col_2 postal code, col_3 place, col_4 state, col_9 latitude and col_10
-- longitude as text in degrees.
CREATE TABLE Places (
    col_1 TEXT, col_2 TEXT, col_3 TEXT, col_4 TEXT, col_5 TEXT,
    col_6 TEXT, col_7 TEXT, col_8 TEXT, col_9 TEXT, col_10 TEXT
);
