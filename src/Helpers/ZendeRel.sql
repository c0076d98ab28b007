-- The server's list of addresses (frmSetupRouter's List From Server tab, ListCol_SrvList's columns).
-- Good holds frmSetupRouter.GooBadNotSet: 0 NotSet, 1 Good, 2 Bad.
CREATE TABLE IF NOT EXISTS AddressList (
    id VARCHAR(36) NOT NULL PRIMARY KEY,
    Good INT NOT NULL DEFAULT 0,
    SourceRouter VARCHAR(255),
    IpAddress VARCHAR(50),
    Comment VARCHAR(255),
    HostName VARCHAR(255),
    Location VARCHAR(50),
    Region VARCHAR(255),
    City VARCHAR(255),
    Country VARCHAR(50),
    Postal VARCHAR(50),
    Organisation VARCHAR(255),
    TimeZone VARCHAR(50)
);
