-- RaldeVia.mdb: the address book and its lookups.
CREATE TABLE Contacts (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name TEXT, FName TEXT, LName TEXT, Addr1 TEXT, Addr2 TEXT, City TEXT, State TEXT, Zip TEXT,
    Phone TEXT, Fax TEXT, Residential BOOLEAN NOT NULL DEFAULT 0, EMail TEXT, Country TEXT, AR TEXT, Class TEXT,
    CellPhone TEXT, CellProvider TEXT, CellDomain TEXT, UniqueID TEXT, CreatedOn DATETIME);

CREATE TABLE CountryLookup (Country TEXT PRIMARY KEY);
INSERT INTO CountryLookup VALUES ('United States'), ('Canada'), ('Mexico'), ('Puerto Rico'), ('United Kingdom'), ('Germany'), ('Russia');

-- The store itself: its name and address head the drop-off reports, and its country picks the
-- postal carrier (Canada Post in Canada, USPS elsewhere).
CREATE TABLE StoreOwner (Name TEXT, Addr1 TEXT, City TEXT, State TEXT, Zip TEXT, Country TEXT);
INSERT INTO StoreOwner VALUES ('Main Street Pack & Ship', '120 Genesee St', 'Utica', 'NY', '13502', 'United States');
