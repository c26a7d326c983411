-- The Events database (Events.sdf), as EventsDataSet defines its table.
CREATE TABLE Events (
    Id INTEGER PRIMARY KEY,
    TimeStamp datetime,
    ReaderExtension smallint,
    EventType tinyint,
    CardOrFobNumber bigint,
    OriginalTimeStamp datetime
);
