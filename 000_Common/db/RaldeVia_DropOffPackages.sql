-- RaldeVia_DropOffPackages.mdb: the packages customers drop off for the carriers to pick up, and
-- what each carrier pays the store for one, air or ground. A package without a ManifestDate is on
-- no manifest yet.
CREATE TABLE DropOff_Packages (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    CustomerName TEXT, CarrierName TEXT NOT NULL, IsGround BOOLEAN NOT NULL DEFAULT 0,
    Compensation DOUBLE NOT NULL DEFAULT 0, DropOffDate DATETIME NOT NULL, ManifestDate DATETIME);

CREATE TABLE DropOff_Compensation (
    CarrierName TEXT PRIMARY KEY, AirCompensation DOUBLE NOT NULL DEFAULT 0, GroundCompensation DOUBLE NOT NULL DEFAULT 0);
INSERT INTO DropOff_Compensation VALUES ('UPS', 1.25, 0.75), ('FedEx', 1.50, 1.00), ('DHL', 2.00, 0), ('Other', 0.50, 0.50);
