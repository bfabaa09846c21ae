-- The DORVENOR database schema. The program reads the events table's columns by position, in
-- the order of the DisplayCols enum in FFrrMain.Options.vb.
CREATE TABLE tbl_GNTNZDataDORVENOR (
    QuakeID TEXT PRIMARY KEY,
    NetworkSource TEXT,
    FileSource TEXT,
    Version INTEGER,
    DateTimeAsString TEXT NOT NULL, -- UTC, as 2026-12-14T03:21:09.123Z
    Latitude REAL,
    Longitude REAL,
    Magnitude REAL,
    MagType TEXT,
    Energy REAL,
    NumReportingStations INTEGER,
    Depth REAL,
    Location TEXT,
    FeltFlag INTEGER NOT NULL DEFAULT 0, -- 1 when the event was felt
    Status TEXT,
    Revised TEXT
);

-- Stored settings, such as AllColumnWidths: 21 column widths joined by "|".
CREATE TABLE tbl_Parameters (
    ParameterID TEXT PRIMARY KEY,
    ParameterValue TEXT
);
