CREATE TABLE IF NOT EXISTS Licenses (
    LicenseType VARCHAR(100) PRIMARY KEY,
    RegistrationName TEXT,
    NoLicenses TEXT,
    SupportExpires TEXT,
    RegistrationKey TEXT
);
CREATE TABLE IF NOT EXISTS SecurityAdminRoles (
    UserName VARCHAR(100),
    Role VARCHAR(100),
    PRIMARY KEY (UserName, Role)
);
INSERT IGNORE INTO Licenses VALUES ('High Availability', '', '0', '', '');
INSERT IGNORE INTO SecurityAdminRoles VALUES ('admin', 'PS License Information');
