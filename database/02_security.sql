-- CALNENIX user database, security part: users, organisation membership, passwords and their history, login
-- history, password-change keys (001 authentication, 004 security management) and the next-number counter.

CREATE TABLE PSM_USER (
    USER_ID nvarchar(30) NOT NULL PRIMARY KEY,
    NETWORK_ID nvarchar(128) NULL,
    LANGUAGE_CODE nvarchar(10) NULL,
    ACTIVE_FLAG char(1) NOT NULL DEFAULT ('Y'),
    ACCOUNT_EXPIRATION_DATE datetime NULL,
    LOCKED_FLAG char(1) NULL,
    LOCKEDOUT_TIME datetime NULL
)
GO
CREATE TABLE PSM_ORGUNIT_MEMBER (
    USER_ID nvarchar(30) NOT NULL REFERENCES PSM_USER (USER_ID),
    ORG_ID nvarchar(24) NOT NULL,
    ORG_UNIT_ID nvarchar(24) NOT NULL,
    DEFAULT_FLAG char(1) NOT NULL DEFAULT ('N'),
    PRIMARY KEY (USER_ID, ORG_ID, ORG_UNIT_ID)
)
GO
CREATE TABLE PSM_USER_PASSWORD (
    USER_ID nvarchar(30) NOT NULL PRIMARY KEY,
    PASSWORD varbinary(512) NOT NULL,
    ENCRYPTED_PASSWORD nvarchar(250) NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    MODOPER nvarchar(30) NULL,
    MODDATE datetime NULL,
    CONCURRENCY_ID bigint NOT NULL DEFAULT (0)
)
GO
CREATE TABLE PSM_USER_PASSWORD_HISTORY (
    PSM_USER_PASSWORD_HISTORY_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    USER_ID nvarchar(30) NOT NULL,
    PASSWORD varbinary(512) NOT NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    CONCURRENCY_ID bigint NOT NULL DEFAULT (0)
)
GO
CREATE TABLE PSM_USER_LOGIN_HISTORY (
    PSM_USER_LOGIN_HISTORY_ID bigint NOT NULL PRIMARY KEY,
    USER_ID nvarchar(30) NOT NULL,
    WORK_STATION_IP_ADDRESS nvarchar(15) NULL,
    LOGIN_TIMESTAMP datetime NOT NULL,
    LOGOUT_TIMESTAMP datetime NULL,
    SUCCESSFUL_FLAG char(1) NULL,
    ADDOPER nvarchar(30) NULL,
    ADDDATE datetime NULL,
    MODOPER nvarchar(30) NULL,
    MODDATE datetime NULL,
    CONCURRENCY_ID bigint NOT NULL DEFAULT (0)
)
GO
CREATE TABLE PSM_PASSWORD_KEY (
    KEY_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PRIVATE_KEY nvarchar(2048) NOT NULL,
    SALT varbinary(512) NOT NULL,
    EXPIRATION_TIME datetime NOT NULL
)
GO
CREATE TABLE NEXT_ID (
    TABLE_NAME nvarchar(128) NOT NULL,
    COLUMN_NAME nvarchar(128) NOT NULL,
    NEXT_ID bigint NOT NULL,
    PRIMARY KEY (TABLE_NAME, COLUMN_NAME)
)
GO

-- Stores an RSA key pair and salt for a password change; @KeyID gives the new key's id.
CREATE PROCEDURE usp_RegisterPasswordKey
    @PrivateKey nvarchar(2048),
    @Salt varbinary(512),
    @ExpirationTime datetime,
    @KeyID int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM PSM_PASSWORD_KEY WHERE EXPIRATION_TIME < GETDATE()
    INSERT INTO PSM_PASSWORD_KEY (PRIVATE_KEY, SALT, EXPIRATION_TIME) VALUES (@PrivateKey, @Salt, @ExpirationTime)
    SET @KeyID = SCOPE_IDENTITY()
    RETURN 0
END
GO

-- Hands out the next number of a table's column, starting at 1; @pstrUser is who asked.
CREATE PROCEDURE GetNextID
    @pstrTable nvarchar(30),
    @pstrColumn nvarchar(30) = NULL,
    @pstrUser nvarchar(30) = NULL,
    @NewID bigint OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    UPDATE NEXT_ID SET NEXT_ID = NEXT_ID + 1 WHERE TABLE_NAME = @pstrTable AND COLUMN_NAME = ISNULL(@pstrColumn, '')
    IF @@ROWCOUNT = 0
        INSERT INTO NEXT_ID (TABLE_NAME, COLUMN_NAME, NEXT_ID) VALUES (@pstrTable, ISNULL(@pstrColumn, ''), 1)
    SELECT @NewID = NEXT_ID FROM NEXT_ID WHERE TABLE_NAME = @pstrTable AND COLUMN_NAME = ISNULL(@pstrColumn, '')
    RETURN 0
END
GO
