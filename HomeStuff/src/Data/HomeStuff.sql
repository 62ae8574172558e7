-- HomeStuff's database, for the stand-in of the Jet OLE DB provider that hands on to SQLite
-- (stubs/OleDb). The build makes Data/HomeStuff.dat from this file with the sqlite3 shell.
--
-- The declared types decide what the program reads (Mono.Data.Sqlite types a column by them):
-- INTEGER gives Int32 (Jet's Long Integer and AutoNumber), VARCHAR and MEMO String, CURRENCY
-- Decimal, DATETIME DateTime, BIT Boolean (Yes/No), BLOB Byte() (OLE Object). The stand-in
-- writes a date as text 'yyyy-MM-dd HH:mm:ss.FFFFFFF', currency as REAL, Yes/No as 1 or 0.
-- A type name Mono.Data.Sqlite does not know (LONGBINARY, say) types the column by its value,
-- so a NULL would read as Object. Text compares and sorts regardless of case (COLLATE NOCASE),
-- as in Jet.
--
-- An ID of 100000 is UNASSIGNED (modHomeStuff); the program's lists add "<Unassigned>" with that
-- value themselves. No lookup row holds it: the views join the lookup tables with LEFT JOIN and
-- show '<Unassigned>' for a name that is not found.

BEGIN TRANSACTION;

CREATE TABLE invTypes (
    invTypesID  INTEGER PRIMARY KEY AUTOINCREMENT,
    typeName    VARCHAR(20) COLLATE NOCASE,
    invCatsID   INTEGER,
    Protected   BIT DEFAULT 0
);

CREATE TABLE invLocs (
    invLocsID   INTEGER PRIMARY KEY AUTOINCREMENT,
    locName     VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE invRooms (
    invRoomsID  INTEGER PRIMARY KEY AUTOINCREMENT,
    roomName    VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE invPOS (
    invPosID    INTEGER PRIMARY KEY AUTOINCREMENT,
    posName     VARCHAR(35) COLLATE NOCASE,
    contactID   INTEGER
);

CREATE TABLE invMfg (
    invMfgID    INTEGER PRIMARY KEY AUTOINCREMENT,
    mfgName     VARCHAR(35) COLLATE NOCASE,
    contactID   INTEGER
);

CREATE TABLE invItem (
    invItemID    INTEGER PRIMARY KEY AUTOINCREMENT,
    Description  VARCHAR(40) COLLATE NOCASE,
    Model        VARCHAR(20) COLLATE NOCASE,
    SerialNumber VARCHAR(20) COLLATE NOCASE,
    PurchPrice   CURRENCY,
    RepValue     CURRENCY,
    PurchDt      DATETIME,
    WarrantyDt   DATETIME,
    Notes        MEMO COLLATE NOCASE,
    WrtyNotes    MEMO COLLATE NOCASE,
    ItemState    VARCHAR(1) COLLATE NOCASE,
    PictureURI   VARCHAR(50) COLLATE NOCASE,
    ReceiptURI   VARCHAR(50) COLLATE NOCASE,
    UPC          VARCHAR(12) COLLATE NOCASE,
    caseNum      INTEGER,
    SlotNum      INTEGER,
    invTypesID   INTEGER,
    invCatsID    INTEGER,
    invLocsID    INTEGER,
    invRoomsID   INTEGER,
    invMfgID     INTEGER,
    invPosID     INTEGER,
    RepValDt     DATETIME,
    newItem      BIT DEFAULT 0,
    tempPicture  BLOB,
    Timestamp    DATETIME
);

CREATE TABLE Settings (
    KeyName     VARCHAR(50) COLLATE NOCASE PRIMARY KEY NOT NULL,
    strValue    VARCHAR(255),
    intValue    INTEGER,
    dtValue     DATETIME,
    blnValue    BIT DEFAULT 0
);

-- The main form's grid. The flags are '*' or '' (the grid shows no null text for them): PFlag
-- for a picture, RFlag for a receipt, NFlag for notes, WFlag for a warranty date later than the
-- purchase day (the form always stores a warranty date, the purchase day when none is given).
-- LocRoom is "location - room". The view keeps the order by Description, since the filtered
-- queries of frmMain.BuildSQLcmd give none.
CREATE VIEW MainView AS
SELECT i.invItemID AS invItemID,
       COALESCE(t.typeName, '<Unassigned>') AS typeName,
       i.Description AS Description,
       COALESCE(m.mfgName, '<Unassigned>') AS mfgName,
       COALESCE(p.posName, '<Unassigned>') AS posName,
       COALESCE(l.locName, '<Unassigned>') AS locName,
       COALESCE(r.roomName, '<Unassigned>') AS RoomName,
       i.PurchDt AS PurchDt,
       i.PurchPrice AS PurchPrice,
       i.RepValue AS RepValue,
       i.invTypesID AS invTypesID,
       i.invCatsID AS invCatsID,
       i.invLocsID AS invLocsID,
       i.invRoomsID AS invRoomsID,
       i.invMfgID AS invMfgID,
       i.invPosID AS invPosID,
       CASE WHEN COALESCE(i.PictureURI, '') <> '' THEN '*' ELSE '' END AS PFlag,
       CASE WHEN COALESCE(i.ReceiptURI, '') <> '' THEN '*' ELSE '' END AS RFlag,
       CASE WHEN COALESCE(i.Notes, '') <> '' THEN '*' ELSE '' END AS NFlag,
       CASE WHEN date(i.WarrantyDt) > date(i.PurchDt) THEN '*' ELSE '' END AS WFlag,
       COALESCE(l.locName, '<Unassigned>') || ' - ' || COALESCE(r.roomName, '<Unassigned>') AS LocRoom
FROM invItem AS i
LEFT JOIN invTypes AS t ON t.invTypesID = i.invTypesID
LEFT JOIN invMfg AS m ON m.invMfgID = i.invMfgID
LEFT JOIN invPOS AS p ON p.invPosID = i.invPosID
LEFT JOIN invLocs AS l ON l.invLocsID = i.invLocsID
LEFT JOIN invRooms AS r ON r.invRoomsID = i.invRoomsID
ORDER BY i.Description;

-- The reports: the item's own columns with the lookup names of MainView.
CREATE VIEW Reports1 AS
SELECT i.Description AS Description,
       i.Model AS Model,
       i.SerialNumber AS SerialNumber,
       i.PurchPrice AS PurchPrice,
       i.RepValue AS RepValue,
       i.PurchDt AS PurchDt,
       i.WarrantyDt AS WarrantyDt,
       i.Notes AS Notes,
       v.typeName AS typeName,
       v.locName AS locName,
       v.RoomName AS RoomName,
       v.mfgName AS mfgName,
       v.posName AS posName,
       i.invItemID AS invItemID,
       i.PictureURI AS PictureURI,
       i.ReceiptURI AS ReceiptURI,
       i.invTypesID AS invTypesID,
       i.invCatsID AS invCatsID,
       i.invLocsID AS invLocsID,
       i.invRoomsID AS invRoomsID,
       i.invMfgID AS invMfgID,
       i.invPosID AS invPosID
FROM invItem AS i
JOIN MainView AS v ON v.invItemID = i.invItemID
ORDER BY i.Description;

COMMIT;
