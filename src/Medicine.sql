-- The Medicine database, in SQLite's form: the tables and columns that the program's queries
-- name. Dates are yyyy-mm-dd text.
CREATE TABLE Medicine (ID INTEGER PRIMARY KEY AUTOINCREMENT, Medicine TEXT, Company TEXT, IsH1 BOOLEAN DEFAULT 0);
CREATE TABLE Stock (Medicine_ID INTEGER, Batch_No TEXT, Expiry TEXT, No_of_Unit INTEGER, Rate REAL, PTR REAL, Stockist TEXT, On_Date TEXT);
CREATE TABLE Sales (ID INTEGER PRIMARY KEY AUTOINCREMENT, Sale_Date TEXT, Customer_Name TEXT, Doctor_Name TEXT);
CREATE TABLE Sale_Details (ID INTEGER, Medicine TEXT, Batch TEXT, Expiry TEXT, Quantity INTEGER, Cost REAL, Purchase_Cost REAL);
CREATE TABLE Contacts (ID INTEGER PRIMARY KEY AUTOINCREMENT, FullName TEXT, Address TEXT, L1 TEXT, L2 TEXT, M1 TEXT);
CREATE TABLE Demand_List (Medicine TEXT, Company TEXT, Quantity INTEGER, Stockist TEXT);
