CREATE TABLE [adminlogin] ([user] TEXT, [passwd] TEXT);
-- ID admin, password admin: SHA1 in upper-case hex, as login.aspx.vb compares it.
INSERT INTO [adminlogin] VALUES ('admin', 'D033E22AE348AEB5660FC2140AEC35850C4DA997');
CREATE TABLE [guestbook] ([id] INTEGER PRIMARY KEY AUTOINCREMENT, [subject] TEXT, [name] TEXT, [content] TEXT, [postdate] DATETIME);
CREATE TABLE [regbook] ([id] INTEGER, [name] TEXT, [time1] TEXT, [time2] TEXT, [ip] TEXT, [content] TEXT);
CREATE TABLE [ziliao] ([id] INTEGER PRIMARY KEY AUTOINCREMENT, [name] TEXT, [content] TEXT, [postdate] DATETIME, [dept] TEXT, [kind] TEXT, [year] INTEGER, [author] TEXT);
