-- Schema and default rows of Databases\SNS.sdf (Stitch-n-Stash 8): sqlite3 SNS.sdf < SNS.sql

CREATE TABLE Settings (
    ID INT NOT NULL PRIMARY KEY,
    Name NVARCHAR(100),
    Email NVARCHAR(100),
    Telephone NVARCHAR(50),
    SessionCode NVARCHAR(50),
    LastUpdate NVARCHAR(50),
    LastSavePath NVARCHAR(1000),
    LastOpenPath NVARCHAR(1000),
    Skin NVARCHAR(100),
    ShowView NVARCHAR(50),
    WindowState INT,
    Units INT,
    LaunchInstance BIT,
    TreeExpand BIT,
    ShowAllVendors BIT,
    Borders BIT,
    Upgraded BIT,
    formMainX INT NULL,
    formMainY INT NULL,
    formMainWidth INT NULL,
    formMainHeight INT NULL,
    formHelpX INT NULL,
    formHelpY INT NULL,
    formHelpWidth INT NULL,
    formHelpHeight INT NULL
);

INSERT INTO Settings (ID, Name, Email, Telephone, SessionCode, LastUpdate, LastSavePath, LastOpenPath,
    Skin, ShowView, WindowState, Units, LaunchInstance, TreeExpand, ShowAllVendors, Borders, Upgraded,
    formMainX, formMainY, formMainWidth, formMainHeight, formHelpX, formHelpY, formHelpWidth, formHelpHeight)
VALUES (0, '', '', '', '', '', NULL, NULL,
    'Metropolis', 'Show All', 0, 0, 0, 1, 1, 1, 0,
    200, 200, 1300, 900, 200, 200, 1000, 800);

CREATE TABLE ColorFamilies (
    NAME NVARCHAR(1000) COLLATE NOCASE PRIMARY KEY,
    CONSTRAINT constraint_name UNIQUE (NAME)
);

INSERT INTO ColorFamilies (NAME) VALUES ('All');
INSERT INTO ColorFamilies (NAME) VALUES ('Black');
INSERT INTO ColorFamilies (NAME) VALUES ('White');
INSERT INTO ColorFamilies (NAME) VALUES ('Gray');
INSERT INTO ColorFamilies (NAME) VALUES ('Blue');
INSERT INTO ColorFamilies (NAME) VALUES ('Red');
INSERT INTO ColorFamilies (NAME) VALUES ('Yellow');
INSERT INTO ColorFamilies (NAME) VALUES ('Green');
INSERT INTO ColorFamilies (NAME) VALUES ('Purple');
INSERT INTO ColorFamilies (NAME) VALUES ('Orange');

CREATE TABLE ConstructionTypes (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE NotionsTypes (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE EmbroideryCategories (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE EmbroideryCompanies (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE EquipmentTypes (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE PatternCompanies (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE PatternCategories (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE PatternBodyTypes (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE ProjectTypes (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE BookCategories (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE BookAuthors (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE BookPublishers (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE BookSubjects (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);
CREATE TABLE BookFormats (Name NVARCHAR(255) COLLATE NOCASE PRIMARY KEY);

CREATE TABLE Fabrics (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Storage NVARCHAR(255),
    ColorFamily NVARCHAR(100) NULL,
    Construction NVARCHAR(255),
    Description NTEXT,
    Colors NTEXT,
    Fibers NTEXT,
    Width NVARCHAR(50),
    Weight NVARCHAR(50),
    TopSelvage NVARCHAR(50),
    BottomSelvage NVARCHAR(50),
    Direction NVARCHAR(100),
    SpreadType NVARCHAR(100),
    Length NVARCHAR(50),
    Size NVARCHAR(50),
    ColorName NVARCHAR(255),
    Care NTEXT,
    HStretch NVARCHAR(100),
    VStretch NVARCHAR(100),
    Source NVARCHAR(255),
    Price NVARCHAR(50),
    Quantity NVARCHAR(50),
    QuantityLeft NVARCHAR(50),
    Units NVARCHAR(50),
    DatePurchased DATETIME,
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Upgraded BIT
);

CREATE TABLE Notions (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Storage NVARCHAR(255),
    Construction NVARCHAR(255),
    Type NVARCHAR(255),
    ColorFamily NVARCHAR(100) NULL,
    Width NVARCHAR(50),
    Length NVARCHAR(50),
    Weight NVARCHAR(50),
    Size NVARCHAR(50),
    Description NTEXT,
    Colors NTEXT,
    ColorName NVARCHAR(255),
    Fibers NTEXT,
    Care NTEXT,
    Source NVARCHAR(255),
    Price NVARCHAR(50),
    Quantity NVARCHAR(50),
    QuantityLeft NVARCHAR(50),
    Units NVARCHAR(50),
    DatePurchased DATETIME,
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Upgraded BIT
);

CREATE TABLE Embroidery (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Category NVARCHAR(255),
    Artist NVARCHAR(255),
    Company NVARCHAR(255),
    Description NTEXT,
    Colors NTEXT,
    Dimensions NVARCHAR(100),
    StitchCount NVARCHAR(50),
    ColorStops NTEXT,
    Formats NTEXT,
    Source NVARCHAR(255),
    Price NVARCHAR(50),
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Notes NTEXT,
    ColorName NVARCHAR(255),
    ColorFamily NVARCHAR(100) NULL,
    Upgraded BIT
);

CREATE TABLE Equipment (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Storage NVARCHAR(255),
    Type NVARCHAR(255),
    Mfg NVARCHAR(255),
    Model NVARCHAR(255),
    Serial NVARCHAR(100),
    Warranty NVARCHAR(255),
    Description NTEXT,
    Dimensions NVARCHAR(100),
    Accessories NTEXT,
    Source NVARCHAR(255),
    Price NVARCHAR(50),
    Quantity NVARCHAR(50),
    QtyLeft NVARCHAR(50),
    DatePurchased DATETIME,
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Notes NTEXT,
    Upgraded BIT
);

CREATE TABLE Patterns (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Num NVARCHAR(100),
    Company NVARCHAR(255),
    Category NVARCHAR(255),
    SizeRange NVARCHAR(100),
    Storage NVARCHAR(255),
    Zippers NVARCHAR(100),
    Buttons NVARCHAR(100),
    Snaps NVARCHAR(100),
    Hooks NVARCHAR(100),
    Fabrics NTEXT,
    Notions NTEXT,
    Width1 NVARCHAR(50),
    Qty1 NVARCHAR(50),
    Width2 NVARCHAR(50),
    Qty2 NVARCHAR(50),
    Description NTEXT,
    BodyType NVARCHAR(255),
    Price NVARCHAR(50),
    Notes NTEXT,
    Source NVARCHAR(255),
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Image3 NVARCHAR(255),
    Image4 NVARCHAR(255),
    Upgraded BIT
);

CREATE TABLE Projects (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Type NVARCHAR(255),
    Start DATETIME,
    Finish DATETIME,
    Pattern NVARCHAR(255),
    ProjectSize NVARCHAR(100),
    Fabric1 NVARCHAR(255),
    Fabric2 NVARCHAR(255),
    Color NVARCHAR(255),
    Inspiration NTEXT,
    Description NTEXT,
    Embellishment NTEXT,
    Cost NVARCHAR(50),
    Notes NTEXT,
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Image3 NVARCHAR(255),
    Image4 NVARCHAR(255),
    Upgraded BIT
);

CREATE TABLE Books (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    Name2 NVARCHAR(255),
    Authors NVARCHAR(255),
    Publisher NVARCHAR(255),
    PubDate NVARCHAR(50),
    Cost NVARCHAR(50),
    Storage NVARCHAR(255),
    Loaned NVARCHAR(255),
    Category NVARCHAR(255),
    Notes NTEXT,
    Source NVARCHAR(255),
    Subject NVARCHAR(255),
    ISBN NVARCHAR(50),
    Description NTEXT,
    Format NVARCHAR(255),
    Image1 NVARCHAR(255),
    Image2 NVARCHAR(255),
    Image3 NVARCHAR(255),
    Image4 NVARCHAR(255),
    Upgraded BIT
);

CREATE TABLE Sources (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    Active BIT,
    DateEntered DATETIME,
    ContactName NVARCHAR(255),
    Address1 NVARCHAR(255),
    Address2 NVARCHAR(255),
    City NVARCHAR(100),
    Zip NVARCHAR(50),
    State NVARCHAR(100),
    Country NVARCHAR(100),
    Telephone NVARCHAR(50),
    Fax NVARCHAR(50),
    Email NVARCHAR(255),
    URL NVARCHAR(1000),
    Notes NTEXT
);

CREATE TABLE ColorPalettes (
    Name NVARCHAR(255) COLLATE NOCASE NOT NULL PRIMARY KEY,
    NumColors INT,
    Color0 INT, ColorCode0 NVARCHAR(50), ColorName0 NVARCHAR(100),
    Color1 INT, ColorCode1 NVARCHAR(50), ColorName1 NVARCHAR(100),
    Color2 INT, ColorCode2 NVARCHAR(50), ColorName2 NVARCHAR(100),
    Color3 INT, ColorCode3 NVARCHAR(50), ColorName3 NVARCHAR(100),
    Color4 INT, ColorCode4 NVARCHAR(50), ColorName4 NVARCHAR(100),
    Color5 INT, ColorCode5 NVARCHAR(50), ColorName5 NVARCHAR(100),
    Color6 INT, ColorCode6 NVARCHAR(50), ColorName6 NVARCHAR(100),
    Color7 INT, ColorCode7 NVARCHAR(50), ColorName7 NVARCHAR(100),
    Color8 INT, ColorCode8 NVARCHAR(50), ColorName8 NVARCHAR(100),
    Color9 INT, ColorCode9 NVARCHAR(50), ColorName9 NVARCHAR(100)
);

CREATE TABLE FabricPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Storage BIT,
    Construction BIT,
    Description BIT,
    Fibers BIT,
    Width BIT,
    Weight BIT,
    TopSelvage BIT,
    BottomSelvage BIT,
    Direction BIT,
    ColorFamily BIT,
    SpreadType BIT,
    Length BIT,
    Size BIT,
    Care BIT,
    HStretch BIT,
    VStretch BIT,
    Colors BIT,
    ColorPalette BIT,
    Source BIT,
    Price BIT,
    Quantity BIT,
    QuantityLeft BIT,
    Units BIT,
    DatePurchased BIT,
    Image1 BIT,
    Image2 BIT
);

INSERT INTO FabricPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE NotionsPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Storage BIT,
    Construction BIT,
    Type BIT,
    ColorFamily BIT,
    Width BIT,
    Length BIT,
    Weight BIT,
    Size BIT,
    Description BIT,
    Colors BIT,
    ColorPalette BIT,
    Fibers BIT,
    Care BIT,
    Source BIT,
    Price BIT,
    Quantity BIT,
    QuantityLeft BIT,
    Units BIT,
    DatePurchased BIT,
    Image1 BIT,
    Image2 BIT
);

INSERT INTO NotionsPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE EmbroideryPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Category BIT,
    ColorFamily BIT,
    Artist BIT,
    Company BIT,
    Description BIT,
    Colors BIT,
    Dimensions BIT,
    StitchCount BIT,
    ColorStops BIT,
    Formats BIT,
    Source BIT,
    Price BIT,
    Image1 BIT,
    Image2 BIT,
    Notes BIT,
    ColorPalette BIT
);

INSERT INTO EmbroideryPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE EquipmentPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Storage BIT,
    Type BIT,
    Mfg BIT,
    Model BIT,
    Serial BIT,
    Warranty BIT,
    Description BIT,
    Dimensions BIT,
    Accessories BIT,
    Source BIT,
    Price BIT,
    Quantity BIT,
    QtyLeft BIT,
    DatePurchased BIT,
    Image1 BIT,
    Image2 BIT,
    Notes BIT
);

INSERT INTO EquipmentPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE PatternPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Num BIT,
    Name BIT,
    Company BIT,
    Category BIT,
    SizeRange BIT,
    Price BIT,
    Storage BIT,
    Zippers BIT,
    Buttons BIT,
    Snaps BIT,
    Hooks BIT,
    Fabrics BIT,
    Notions BIT,
    Width1 BIT,
    Qty1 BIT,
    Width2 BIT,
    Qty2 BIT,
    Description BIT,
    BodyType BIT,
    Notes BIT,
    Source BIT,
    Image1 BIT,
    Image2 BIT,
    Image3 BIT,
    Image4 BIT
);

INSERT INTO PatternPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE ProjectPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Type BIT,
    Start BIT,
    Finish BIT,
    Pattern BIT,
    ProjectSize BIT,
    Fabric1 BIT,
    Fabric2 BIT,
    Color BIT,
    Inspiration BIT,
    Description BIT,
    Embellishment BIT,
    Cost BIT,
    Notes BIT,
    Image1 BIT,
    Image2 BIT,
    Image3 BIT,
    Image4 BIT
);

INSERT INTO ProjectPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);

CREATE TABLE BookPrintSettings (
    ID INT NOT NULL PRIMARY KEY,
    Active BIT,
    ReportWidth NVARCHAR(50),
    Borders BIT,
    Name BIT,
    Name2 BIT,
    Authors BIT,
    Publisher BIT,
    PubDate BIT,
    Cost BIT,
    Storage BIT,
    Loaned BIT,
    Category BIT,
    Notes BIT,
    Source BIT,
    Subject BIT,
    ISBN BIT,
    Description BIT,
    Format BIT,
    Image1 BIT,
    Image2 BIT,
    Image3 BIT,
    Image4 BIT
);

INSERT INTO BookPrintSettings VALUES (0, 1, '', 1,
    1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);
