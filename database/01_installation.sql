-- CALNENIX installation database: associations, environments, versions, application types and instances,
-- databases, signing salts and user database rights, read by 001 InstallationInfoDatabaseServices.
-- Procedure names carry the appSettings DatabaseMangling.VersionToken in place of "_##_"; with the token "_"
-- P_##_LoadSnapshot becomes P_LoadSnapshot.
-- The SQL Server stand-in (stubs/SqlServer) runs every database/*.sql file, in name order, on each catalog it
-- creates; a part that needs more tables or procedures adds its own NN_name.sql file here.

CREATE TABLE INSTALLATION_ASSOCIATION (
    AssociationID int NOT NULL PRIMARY KEY,
    AssociationName nvarchar(128) NOT NULL UNIQUE,
    AssociationDescription nvarchar(255) NULL,
    DefaultEnvironmentID int NULL
)
GO
CREATE TABLE INSTALLATION_ENVIRONMENT (
    EnvironmentID int NOT NULL PRIMARY KEY,
    AssociationID int NOT NULL REFERENCES INSTALLATION_ASSOCIATION (AssociationID),
    EnvironmentName nvarchar(128) NOT NULL,
    EnvironmentDescription nvarchar(255) NULL
)
GO
CREATE TABLE INSTALLATION_VERSION (
    VersionID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL REFERENCES INSTALLATION_ENVIRONMENT (EnvironmentID),
    AssociationID int NOT NULL,
    VersionName nvarchar(128) NOT NULL,
    VersionDate datetime NULL,
    VersionDescription nvarchar(255) NULL,
    DefaultDatabaseID int NULL
)
GO
CREATE TABLE INSTALLATION_APPTYPE (
    AppTypeID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL REFERENCES INSTALLATION_ENVIRONMENT (EnvironmentID),
    AssociationID int NOT NULL,
    AppTypeName nvarchar(128) NOT NULL,
    AppTypeDescription nvarchar(255) NULL,
    DefaultVersionID int NULL
)
GO
CREATE TABLE INSTALLATION_APPINSTANCE (
    AssociationID int NOT NULL,
    EnvironmentID int NOT NULL,
    VersionID int NOT NULL REFERENCES INSTALLATION_VERSION (VersionID),
    AppTypeID int NOT NULL REFERENCES INSTALLATION_APPTYPE (AppTypeID),
    AppInstanceName nvarchar(128) NULL,
    AppInstanceDescription nvarchar(255) NULL,
    ClientConfig nvarchar(max) NULL,
    ServerConfig nvarchar(max) NULL,
    FullRelativeUri nvarchar(255) NULL,
    PRIMARY KEY (AssociationID, EnvironmentID, VersionID, AppTypeID)
)
GO
CREATE TABLE INSTALLATION_DATABASE (
    DatabaseID int NOT NULL PRIMARY KEY,
    EnvironmentID int NOT NULL,
    AssociationID int NOT NULL,
    VersionID int NOT NULL REFERENCES INSTALLATION_VERSION (VersionID),
    ConnectionString nvarchar(1024) NOT NULL,
    DatabaseName nvarchar(128) NOT NULL,
    DatabaseDescription nvarchar(255) NULL
)
GO
CREATE TABLE INSTALLATION_SALT (
    SaltID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Content varbinary(512) NOT NULL,
    EnvironmentID int NOT NULL REFERENCES INSTALLATION_ENVIRONMENT (EnvironmentID),
    AssociationID int NOT NULL,
    AddedOn datetime NOT NULL DEFAULT (GETDATE())
)
GO
CREATE TABLE INSTALLATION_USERDATABASE (
    AssociationID int NOT NULL,
    EnvironmentID int NOT NULL,
    VersionID int NOT NULL,
    DatabaseID int NOT NULL REFERENCES INSTALLATION_DATABASE (DatabaseID),
    User_ID nvarchar(128) NOT NULL,
    Account_Expiration_Date nvarchar(23) NULL,
    PRIMARY KEY (DatabaseID, User_ID)
)
GO

-- The eight result sets of the installation snapshot, in the order the loader reads them; the newest salt of
-- an environment comes first, since the first one found signs new tokens.
CREATE PROCEDURE P_LoadSnapshot
AS
BEGIN
    SET NOCOUNT ON
    SELECT AssociationID, AssociationDescription, AssociationName, DefaultEnvironmentID FROM INSTALLATION_ASSOCIATION
    SELECT AssociationID, EnvironmentName, EnvironmentID, EnvironmentDescription FROM INSTALLATION_ENVIRONMENT
    SELECT VersionID, EnvironmentID, AssociationID, VersionName, VersionDate, VersionDescription, DefaultDatabaseID FROM INSTALLATION_VERSION
    SELECT AppTypeID, EnvironmentID, AssociationID, AppTypeName, AppTypeDescription, DefaultVersionID FROM INSTALLATION_APPTYPE
    SELECT AssociationID, EnvironmentID, VersionID, AppTypeID, AppInstanceName, AppInstanceDescription, ClientConfig, ServerConfig, FullRelativeUri
        FROM INSTALLATION_APPINSTANCE
    SELECT DatabaseID, EnvironmentID, ConnectionString, DatabaseName, DatabaseDescription, AssociationID, VersionID FROM INSTALLATION_DATABASE
    SELECT SaltID, Content, EnvironmentID, AssociationID, AddedOn FROM INSTALLATION_SALT ORDER BY SaltID DESC
    SELECT AssociationID, EnvironmentID, VersionID, DatabaseID, User_ID, Account_Expiration_Date FROM INSTALLATION_USERDATABASE
END
GO

-- Adds one signing salt to an environment; returns 0, or 1 when the environment is unknown.
CREATE PROCEDURE P_AddSecurityToken
    @AssociationID int,
    @EnvironmentID int,
    @Content varbinary(512)
AS
BEGIN
    SET NOCOUNT ON
    IF NOT EXISTS (SELECT 1 FROM INSTALLATION_ENVIRONMENT WHERE EnvironmentID = @EnvironmentID AND AssociationID = @AssociationID)
        RETURN 1
    INSERT INTO INSTALLATION_SALT (Content, EnvironmentID, AssociationID, AddedOn) VALUES (@Content, @EnvironmentID, @AssociationID, GETDATE())
    RETURN 0
END
GO

-- Gives (ADD) or takes away (DELETE) a user's access to a database.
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
    SET NOCOUNT ON
    IF @Operation = 'DELETE'
        DELETE FROM INSTALLATION_USERDATABASE WHERE DatabaseID = @DatabaseID AND User_ID = @UserId
    ELSE IF EXISTS (SELECT 1 FROM INSTALLATION_USERDATABASE WHERE DatabaseID = @DatabaseID AND User_ID = @UserId)
        UPDATE INSTALLATION_USERDATABASE SET Account_Expiration_Date = @AccountExpirationDate
            WHERE DatabaseID = @DatabaseID AND User_ID = @UserId
    ELSE
        INSERT INTO INSTALLATION_USERDATABASE (AssociationID, EnvironmentID, VersionID, DatabaseID, User_ID, Account_Expiration_Date)
            VALUES (@AssociationID, @EnvironmentID, @VersionID, @DatabaseID, @UserId, @AccountExpirationDate)
    RETURN 0
END
GO
