-- The CAT database in MariaDB's dialect (DB type "MySQL", index 2). The server must run with
-- lower_case_table_names=1, since the code writes both EventLog and eventlog.
CREATE TABLE IF NOT EXISTS Users (
    UserID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    LoginName VARCHAR(50) NOT NULL UNIQUE,
    FullName VARCHAR(100),
    CreationDate DATETIME,
    Enabled BIT(1) NOT NULL DEFAULT 1,
    ExpirationDate DATETIME NULL,
    Email VARCHAR(100),
    Comment VARCHAR(255),
    Administrator BIT(1) NOT NULL DEFAULT 0,
    Creator VARCHAR(50),
    SMSEnabled BIT(1) NOT NULL DEFAULT 0,
    SMSNumber VARCHAR(30),
    CellularNo VARCHAR(30),
    CellularType VARCHAR(50),
    OrgUnit VARCHAR(50),
    Random VARCHAR(50),
    PasswordHash VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS EventLog (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    EventID INT,
    Date DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    UserID INT,
    Description VARCHAR(255),
    AdminUserID INT NULL
);

CREATE TABLE IF NOT EXISTS Logons (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Date DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    UserID INT,
    OTPassword VARCHAR(20),
    UserAgent VARCHAR(100),
    RemoteAddress VARCHAR(50),
    TimeBias INT
);

CREATE TABLE IF NOT EXISTS Server (
    ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    InitDate DATETIME,
    AdminID VARCHAR(50),
    RegKey VARCHAR(100)
);

CREATE OR REPLACE VIEW QLogons AS
    SELECT L.Date, U.LoginName, U.FullName, L.UserAgent, L.RemoteAddress
    FROM Logons L LEFT JOIN Users U ON U.UserID = L.UserID;

-- A LEFT JOIN, so the events of a deleted identity are still listed.
CREATE OR REPLACE VIEW QEventsLog AS
    SELECT E.Date, U.LoginName, U.FullName, E.EventID, E.Description, U.Comment
    FROM EventLog E LEFT JOIN Users U ON U.UserID = E.UserID;
