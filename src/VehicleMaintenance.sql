-- The Vehicle Maintenance database, as SQLite takes it.
CREATE TABLE Version (Version TEXT);
INSERT INTO Version (Version) VALUES ('1.0');

CREATE TABLE Vehicle (
    VehicleID INTEGER PRIMARY KEY AUTOINCREMENT,
    VehicleName TEXT,
    Make TEXT,
    Model TEXT,
    ModelYear TEXT,
    VIN TEXT,
    LicenseNumber TEXT,
    PurchaseDate DATETIME,
    PurchasePrice INTEGER
);

CREATE TABLE ServiceType (
    ServiceTypeID INTEGER PRIMARY KEY AUTOINCREMENT,
    ServiceType TEXT
);

CREATE TABLE Service (
    ServiceID INTEGER PRIMARY KEY AUTOINCREMENT,
    VehicleID INTEGER,
    ServiceDate DATETIME,
    Mileage INTEGER,
    ServiceTypeID INTEGER,
    Notes TEXT
);

CREATE VIEW qServices AS
SELECT Service.ServiceID, Service.ServiceDate, Service.Mileage, ServiceType.ServiceType, Service.ServiceTypeID,
       Service.VehicleID, Vehicle.VehicleName, Service.Notes
FROM (Service LEFT JOIN Vehicle ON Service.VehicleID = Vehicle.VehicleID)
     LEFT JOIN ServiceType ON Service.ServiceTypeID = ServiceType.ServiceTypeID;
