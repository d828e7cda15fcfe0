CREATE TABLE Employee (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Firstname VARCHAR(25),
    Lastname VARCHAR(25),
    Phone VARCHAR(15),
    Addr1 VARCHAR(40),
    Addr2 VARCHAR(40),
    City VARCHAR(25),
    State VARCHAR(3),
    Zip VARCHAR(6),
    MustW VARCHAR(8),
    PreferW VARCHAR(8),
    MustO VARCHAR(8),
    PreferO VARCHAR(8),
    Days INTEGER,
    Priority INTEGER,
    Charge BOOLEAN,
    Bday DATETIME
);
