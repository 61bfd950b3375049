-- Installation database of the application server (001 InstallationDatabase.SqlDatabaseSupport).
-- The server reads it with P_##_LoadSnapshot, adds salts with P_##_AddSecurityToken and records a user's
-- access to a database with P_##_SyncUser; "_##_" is replaced by the setting DatabaseMangling.VersionToken
-- ("_" gives P_LoadSnapshot). Column names are those of DataSet_Installation's tables.

CREATE TABLE INST_ASSOCIATION (
    AssociationID int NOT NULL PRIMARY KEY,
    AssociationName nvarchar(128) NOT NULL,
    AssociationDescription nvarchar(256) NULL,
    DefaultEnvironmentID int NULL
)
GO

CREATE TABLE INST_ENVIRONMENT (
    EnvironmentID int NOT NULL PRIMARY KEY,
    AssociationID int NOT NULL,
    EnvironmentName nvarchar(128) NOT NULL,
    EnvironmentDescription nvarchar(256) NULL
)
GO

CREATE TABLE INST_VERSION (
    VersionID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL,
    AssociationID int NOT NULL,
    VersionName nvarchar(128) NOT NULL,
    VersionDate datetime NULL,
    VersionDescription nvarchar(256) NULL,
    DefaultDatabaseID int NULL
)
GO

CREATE TABLE INST_APPTYPE (
    AppTypeID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL,
    AssociationID int NOT NULL,
    AppTypeName nvarchar(128) NOT NULL,
    AppTypeDescription nvarchar(256) NULL,
    DefaultVersionID int NULL
)
GO

CREATE TABLE INST_APPINSTANCE (
    AssociationID int NOT NULL,
    EnvironmentID int NOT NULL,
    VersionID int NOT NULL,
    AppTypeID int NOT NULL,
    AppInstanceName nvarchar(128) NULL,
    AppInstanceDescription nvarchar(256) NULL,
    ClientConfig nvarchar(max) NULL,
    ServerConfig nvarchar(max) NULL,
    FullRelativeUri nvarchar(512) NULL,
    PRIMARY KEY (VersionID, AppTypeID)
)
GO

CREATE TABLE INST_DATABASE (
    DatabaseID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL,
    AssociationID int NOT NULL,
    VersionID int NOT NULL,
    DatabaseName nvarchar(128) NOT NULL,
    DatabaseDescription nvarchar(256) NULL,
    ConnectionString nvarchar(1024) NOT NULL
)
GO

CREATE TABLE INST_SALT (
    SaltID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AssociationID int NOT NULL,
    EnvironmentID int NOT NULL,
    Content varbinary(512) NOT NULL,
    AddedOn datetime NOT NULL
)
GO

CREATE TABLE INST_USERDATABASE (
    AssociationID int NOT NULL,
    EnvironmentID int NOT NULL,
    VersionID int NOT NULL,
    DatabaseID int NOT NULL,
    User_ID nvarchar(128) NOT NULL,
    Account_Expiration_Date nvarchar(23) NULL,
    PRIMARY KEY (DatabaseID, User_ID)
)
GO

-- The whole installation, one result set per DataSet_Installation table, parents first.
CREATE PROCEDURE P_LoadSnapshot
AS
BEGIN
    SELECT AssociationID, AssociationName, AssociationDescription, DefaultEnvironmentID FROM INST_ASSOCIATION
    SELECT AssociationID, EnvironmentID, EnvironmentName, EnvironmentDescription FROM INST_ENVIRONMENT
    SELECT VersionID, EnvironmentID, AssociationID, VersionName, VersionDate, VersionDescription, DefaultDatabaseID FROM INST_VERSION
    SELECT AppTypeID, EnvironmentID, AssociationID, AppTypeName, AppTypeDescription, DefaultVersionID FROM INST_APPTYPE
    SELECT AssociationID, EnvironmentID, VersionID, AppTypeID, AppInstanceName, AppInstanceDescription, ClientConfig, ServerConfig, FullRelativeUri FROM INST_APPINSTANCE
    SELECT DatabaseID, EnvironmentID, AssociationID, VersionID, DatabaseName, DatabaseDescription, ConnectionString FROM INST_DATABASE
    SELECT SaltID, Content, EnvironmentID, AssociationID, AddedOn FROM INST_SALT
    SELECT AssociationID, EnvironmentID, VersionID, DatabaseID, User_ID, Account_Expiration_Date FROM INST_USERDATABASE
END
GO

-- Adds one salt to an environment; returns 1 when the environment is unknown.
CREATE PROCEDURE P_AddSecurityToken
    @AssociationID int,
    @EnvironmentID int,
    @Content varbinary(512)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM INST_ENVIRONMENT WHERE EnvironmentID = @EnvironmentID AND AssociationID = @AssociationID)
        RETURN 1
    INSERT INTO INST_SALT (AssociationID, EnvironmentID, Content, AddedOn) VALUES (@AssociationID, @EnvironmentID, @Content, GETDATE())
    RETURN 0
END
GO

-- 'ADD' grants (or updates the expiry of) a user's access to a database, 'DELETE' removes it.
CREATE PROCEDURE P_SyncUser
    @AssociationID int,
    @EnvironmentID int,
    @VersionID int,
    @DatabaseID int,
    @UserId nvarchar(128),
    @Operation nvarchar(128),
    @AccountExpirationDate nvarchar(23) = NULL
AS
BEGIN
    IF @Operation = 'ADD'
    BEGIN
        IF EXISTS (SELECT 1 FROM INST_USERDATABASE WHERE DatabaseID = @DatabaseID AND User_ID = @UserId)
            UPDATE INST_USERDATABASE SET Account_Expiration_Date = @AccountExpirationDate WHERE DatabaseID = @DatabaseID AND User_ID = @UserId
        ELSE
            INSERT INTO INST_USERDATABASE (AssociationID, EnvironmentID, VersionID, DatabaseID, User_ID, Account_Expiration_Date)
            VALUES (@AssociationID, @EnvironmentID, @VersionID, @DatabaseID, @UserId, @AccountExpirationDate)
    END
    ELSE IF @Operation = 'DELETE'
        DELETE FROM INST_USERDATABASE WHERE DatabaseID = @DatabaseID AND User_ID = @UserId
    RETURN 0
END
GO
