-- The program's database, Database\birthday.mdb beside the program: an SQLite file made from this
-- script when it is missing. Tables and columns as BirthdayReminderDataSet declares them.
CREATE TABLE BIRTHDAY (
    PersonId INTEGER PRIMARY KEY AUTOINCREMENT,
    Name VARCHAR(50),
    EventType VARCHAR(50) DEFAULT 'Birthday',
    [Date] DATETIME,
    ContactNo VARCHAR(50),
    Email VARCHAR(255),
    Photo TEXT,
    RemindOn INTEGER DEFAULT 1,
    UseYear BOOLEAN DEFAULT 0,
    ShowHint BOOLEAN DEFAULT 0,
    Image BLOB
);
CREATE TABLE GIFT (
    GiftID INTEGER PRIMARY KEY AUTOINCREMENT,
    GiftDesc TEXT
);
INSERT INTO GIFT (GiftDesc) VALUES ('A book by a favourite author');
INSERT INTO GIFT (GiftDesc) VALUES ('Flowers delivered to the door');
INSERT INTO GIFT (GiftDesc) VALUES ('A framed photo of a day spent together');
INSERT INTO GIFT (GiftDesc) VALUES ('Tickets for a concert or a play');
INSERT INTO GIFT (GiftDesc) VALUES ('A dinner at a favourite restaurant');
INSERT INTO GIFT (GiftDesc) VALUES ('A hand-written letter and a home-made cake');
INSERT INTO GIFT (GiftDesc) VALUES ('A plant for the desk or the garden');
INSERT INTO GIFT (GiftDesc) VALUES ('A day trip to somewhere new');
