-- ZipCodes.mdb: the cities each ZIP code serves.
CREATE TABLE ZipCodes (Zip TEXT NOT NULL, City TEXT NOT NULL, State TEXT NOT NULL);
INSERT INTO ZipCodes VALUES
    ('13417', 'New York Mills', 'NY'), ('13502', 'Utica', 'NY'), ('13413', 'New Hartford', 'NY'),
    ('94501', 'Alameda', 'CA'), ('94501', 'Coast Guard Island', 'CA'), ('10001', 'New York', 'NY');
