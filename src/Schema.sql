-- The site's database (SQLite), with the row that the install wizard's step 4 fills with the first administrator.
CREATE TABLE Admin (Admin_ID INTEGER PRIMARY KEY AUTOINCREMENT, Admin_User TEXT, Admin_Pass TEXT, Admin_Lock INTEGER NOT NULL DEFAULT 0);
INSERT INTO Admin (Admin_User, Admin_Pass) VALUES ('', '');
-- The static page generator's modules, their categories (Sort), sub-categories (Class) and content.
CREATE TABLE Mode (Mode_ID INTEGER PRIMARY KEY AUTOINCREMENT, Mode_Name TEXT);
CREATE TABLE Sort (Sort_ID INTEGER PRIMARY KEY AUTOINCREMENT, Sort_Name TEXT, Mode_ID INTEGER NOT NULL);
CREATE TABLE Class (Class_ID INTEGER PRIMARY KEY AUTOINCREMENT, Class_Name TEXT, Sort_ID INTEGER NOT NULL);
CREATE TABLE Cont (Cont_ID INTEGER PRIMARY KEY AUTOINCREMENT, Cont_Title TEXT, Cont_Body TEXT, Sort_ID INTEGER NOT NULL, Class_ID INTEGER NOT NULL DEFAULT 0);
