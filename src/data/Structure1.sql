CREATE TABLE Config (ID INTEGER PRIMARY KEY, DirectoryTitle TEXT, DirectoryTitleColor TEXT, LogoImage TEXT, AdminPassword TEXT, ShowPeople BIT, ShowDepts BIT, ShowVendors BIT, ShowLinks BIT);
INSERT INTO Config VALUES (1, 'Company Directory', 'Navy', 'logo.gif', '', 1, 1, 1, 1);
CREATE TABLE People (ID INTEGER PRIMARY KEY, Name TEXT, Department TEXT, Phone TEXT, Email TEXT);
CREATE TABLE Departments (ID INTEGER PRIMARY KEY, Name TEXT, Phone TEXT);
CREATE TABLE Vendors (ID INTEGER PRIMARY KEY, Name TEXT, VendorType TEXT, Phone TEXT);
CREATE TABLE VendorTypes (ID INTEGER PRIMARY KEY, Name TEXT);
CREATE TABLE Links (ID INTEGER PRIMARY KEY, Name TEXT, URL TEXT);
