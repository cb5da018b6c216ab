-- InvManDB1, the database of Inventory Manager (SQL Server, T-SQL).
-- The build makes data\Backup\InvManDB1.mdf from it, like sqlcmd -i, with the SQL Server stand-in:
--   dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --script src/data/InvManDB1.sql --db <out>/data/Backup/InvManDB1.mdf
-- The columns are those that frmSplash.sTableUpdates probes, so that its migrations add none.
-- No foreign keys: checkout rows may outlive their item, and items may outlive their type.
-- CheckedOutDate has no index, default or constraint, because frmSplash alters it at every start.

CREATE TABLE dbo.InventoryTypes (
    InvTypeID           int IDENTITY(1,1) NOT NULL CONSTRAINT PK_InventoryTypes PRIMARY KEY,
    InvTypeName         varchar(50)   NOT NULL,
    InvTypeDescription  varchar(500)  NOT NULL
);
GO

CREATE TABLE dbo.InventoryItems (
    InvItemID           int IDENTITY(1,1) NOT NULL CONSTRAINT PK_InventoryItems PRIMARY KEY,
    InvType             int           NOT NULL,
    InvItemName         varchar(50)   NOT NULL,
    InvItemDescription  varchar(500)  NOT NULL,
    Barcode             varchar(50)   NOT NULL,
    CheckedOut          bit           NOT NULL,
    InvItemCost         decimal(15,2) NOT NULL,
    PermanentCheckOut   bit           NOT NULL,
    Quantity            int           NULL,
    SerialNumber        varchar(500)  NULL,
    ModelNumber         varchar(150)  NULL,
    Location            varchar(150)  NULL
);
GO

CREATE TABLE dbo.CheckOutInfo (
    CheckOutID                int IDENTITY(1,1) NOT NULL CONSTRAINT PK_CheckOutInfo PRIMARY KEY,
    ItemID                    int           NOT NULL,
    CheckedOutTo              varchar(100)  NOT NULL,
    CheckedOutDate            smalldatetime NULL,
    CheckedInDate             smalldatetime NULL,
    ChkOutInvItemName         varchar(50)   NOT NULL,
    ChkOutInvItemDescription  varchar(500)  NOT NULL,
    ChkOutInvTypeName         varchar(50)   NOT NULL,
    ChkOutInvItemCost         decimal(15,2) NOT NULL,
    ChkOutNotes               varchar(500)  NULL,
    ChkInNotes                varchar(500)  NULL,
    QtyCheckedOut             int           NULL,
    CheckedInDateNullable     smalldatetime NULL
);
GO
