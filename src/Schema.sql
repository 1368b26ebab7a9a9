-- The site's database (SQLite), with the row that the install wizard's step 4 fills with the first administrator.
CREATE TABLE Admin (Admin_ID INTEGER PRIMARY KEY AUTOINCREMENT, Admin_User TEXT, Admin_Pass TEXT, Admin_Lock INTEGER NOT NULL DEFAULT 0);
INSERT INTO Admin (Admin_User, Admin_Pass) VALUES ('', '');
