-- User database tables read and written at login (001 Security.Authentication) and by password
-- management (004 SecurityManagement), and the id generator GetNextID.

CREATE TABLE PSM_USER (
    USER_ID nvarchar(30) NOT NULL PRIMARY KEY,
    NETWORK_ID nvarchar(256) NULL,
    LANGUAGE_CODE nvarchar(10) NULL,
    ACTIVE_FLAG char(1) NOT NULL,
    ACCOUNT_EXPIRATION_DATE datetime NULL,
    LOCKED_FLAG char(1) NULL,
    LOCKEDOUT_TIME datetime NULL
)
GO

CREATE TABLE PSM_ORGUNIT_MEMBER (
    USER_ID nvarchar(30) NOT NULL,
    ORG_ID nvarchar(30) NOT NULL,
    ORG_UNIT_ID nvarchar(30) NOT NULL,
    DEFAULT_FLAG char(1) NULL,
    PRIMARY KEY (USER_ID, ORG_ID, ORG_UNIT_ID)
)
GO

-- PASSWORD: HMAC-SHA1 keyed by the UTF-32 password over the UTF-32 login (PasswordHashsumCalculationHelper).
CREATE TABLE PSM_USER_PASSWORD (
    USER_ID nvarchar(30) NOT NULL PRIMARY KEY,
    PASSWORD varbinary(512) NULL,
    ENCRYPTED_PASSWORD varbinary(512) NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    MODOPER nvarchar(30) NULL,
    MODDATE datetime NULL,
    CONCURRENCY_ID decimal(18, 0) NULL
)
GO

CREATE TABLE PSM_USER_PASSWORD_HISTORY (
    PSM_USER_PASSWORD_HISTORY_ID bigint IDENTITY(1,1) NOT NULL PRIMARY KEY,
    USER_ID nvarchar(30) NOT NULL,
    PASSWORD varbinary(512) NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    CONCURRENCY_ID decimal(18, 0) NULL
)
GO

CREATE TABLE PSM_USER_LOGIN_HISTORY (
    PSM_USER_LOGIN_HISTORY_ID bigint NOT NULL PRIMARY KEY,
    USER_ID nvarchar(30) NOT NULL,
    WORK_STATION_IP_ADDRESS nvarchar(15) NULL,
    LOGIN_TIMESTAMP datetime NOT NULL,
    SUCCESSFUL_FLAG char(1) NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    CONCURRENCY_ID bigint NULL
)
GO

-- Last id handed out per table and column.
CREATE TABLE NEXT_ID (
    TABLE_NAME nvarchar(30) NOT NULL,
    COLUMN_NAME nvarchar(30) NOT NULL,
    LAST_ID bigint NOT NULL,
    MODOPER nvarchar(30) NULL,
    PRIMARY KEY (TABLE_NAME, COLUMN_NAME)
)
GO

-- Hands out the next id of @pstrTable.@pstrColumn (1 for the first).
CREATE PROCEDURE GetNextID
    @pstrTable nvarchar(30),
    @pstrColumn nvarchar(30),
    @pstrUser nvarchar(30),
    @NewId bigint OUTPUT
AS
BEGIN
    BEGIN TRANSACTION
    IF EXISTS (SELECT 1 FROM NEXT_ID WHERE TABLE_NAME = @pstrTable AND COLUMN_NAME = @pstrColumn)
        UPDATE NEXT_ID SET LAST_ID = LAST_ID + 1, MODOPER = @pstrUser WHERE TABLE_NAME = @pstrTable AND COLUMN_NAME = @pstrColumn
    ELSE
        INSERT INTO NEXT_ID (TABLE_NAME, COLUMN_NAME, LAST_ID, MODOPER) VALUES (@pstrTable, @pstrColumn, 1, @pstrUser)
    SELECT @NewId = LAST_ID FROM NEXT_ID WHERE TABLE_NAME = @pstrTable AND COLUMN_NAME = @pstrColumn
    COMMIT TRANSACTION
END
GO
