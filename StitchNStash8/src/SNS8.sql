-- Licence database SNS8.ini (Stitch-n-Stash 8), one empty licence record: sqlite3 SNS8.ini < SNS8.sql

CREATE TABLE Settings (
    Program NVARCHAR(50),
    LicenseID INT,
    Password NVARCHAR(100),
    CompNo NVARCHAR(255),
    Status NVARCHAR(255),
    Code NVARCHAR(255)
);

INSERT INTO Settings (Program, LicenseID, Password, CompNo, Status, Code) VALUES ('SNS8', 0, '', '', '', '');
