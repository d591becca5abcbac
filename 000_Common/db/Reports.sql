-- Reports.mdb: the printer each kind of report goes to.
CREATE TABLE ReportPrinters (PrinterType TEXT PRIMARY KEY, PrinterName TEXT);
INSERT INTO ReportPrinters VALUES ('ReportPrinter', 'Office Laser');
