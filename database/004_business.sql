-- Tables and procedures of the server business implementation (004): broadcasts, password change keys,
-- and the logout columns of the login history.

-- Persistent broadcasting (BroadcastMessageQueue): one row per message sent; IS_PRIVATE 'Y' with RECEIVER a ';' list.
CREATE TABLE BROADCAST_MESSAGE (
    BROADCAST_MESSAGE_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MESSAGE_SUBJECT nvarchar(255) NULL,
    MESSAGE_TEXT nvarchar(max) NULL,
    IS_PRIVATE char(1) NOT NULL,
    SENDER nvarchar(30) NULL,
    RECEIVER nvarchar(max) NULL,
    TIME_SENT datetime NULL,
    ADDOPER nvarchar(30) NULL
)
GO

-- RSA key pair (XML with its private part) and salt of one password change, valid until EXPIRATION_TIME.
CREATE TABLE PSM_PASSWORD_KEY (
    KEY_ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PRIVATE_KEY nvarchar(2048) NOT NULL,
    SALT varbinary(512) NOT NULL,
    EXPIRATION_TIME datetime NOT NULL
)
GO

-- Registers the key of a password change (InitiatePasswordChangeRequestConsumer) and drops the expired ones.
CREATE PROCEDURE usp_RegisterPasswordKey
    @PrivateKey nvarchar(2048),
    @Salt varbinary(512),
    @ExpirationTime datetime,
    @KeyID int OUTPUT
AS
BEGIN
    DELETE FROM PSM_PASSWORD_KEY WHERE EXPIRATION_TIME < GETDATE()
    INSERT INTO PSM_PASSWORD_KEY (PRIVATE_KEY, SALT, EXPIRATION_TIME) VALUES (@PrivateKey, @Salt, @ExpirationTime)
    SET @KeyID = SCOPE_IDENTITY()
    RETURN 0
END
GO

-- Logout time and last change of a login (UpdateStatisticsRequestConsumer).
ALTER TABLE PSM_USER_LOGIN_HISTORY ADD LOGOUT_TIMESTAMP datetime NULL
GO
ALTER TABLE PSM_USER_LOGIN_HISTORY ADD MODOPER nvarchar(30) NULL
GO
ALTER TABLE PSM_USER_LOGIN_HISTORY ADD MODDATE datetime NULL
GO
