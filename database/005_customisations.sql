-- Tables, view and procedures the business objects of the API (003) and its customisations (005, 007, 008) read
-- and write: customers, application codes and parameters, products, orders' report layouts and the user-defined
-- registration categories.

-- Customers (User.CustomerInfo.Customers): CUSTOMER_STATUS_CODE 'ACTIVE' marks an active customer; the USR_
-- columns are the user-defined fields the customisations check.
CREATE TABLE CUSTOMER (
    MASTER_CUSTOMER_ID nvarchar(12) NOT NULL,
    SUB_CUSTOMER_ID int NOT NULL,
    LABEL_NAME nvarchar(100) NULL,
    CUSTOMER_STATUS_CODE nvarchar(24) NULL,
    USR_YEAR_PRACTICE nvarchar(4) NULL,
    USR_AMA_NUMBER nvarchar(24) NULL,
    USR_NPI_NUMBER nvarchar(24) NULL,
    USR_FR_SUGGESTED_AMOUNT decimal(12,2) NULL,
    PRIMARY KEY (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID)
)
GO

-- A customer's demographic codes with their user-defined dates (User.CustomerInfo.CustomerDemographics).
CREATE TABLE CUSTOMER_DEMOGRAPHIC (
    MASTER_CUSTOMER_ID nvarchar(12) NOT NULL,
    SUB_CUSTOMER_ID int NOT NULL,
    DEMOGRAPHIC_CODE nvarchar(24) NOT NULL,
    USER_D1 datetime NULL,
    USER_D2 datetime NULL,
    PRIMARY KEY (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, DEMOGRAPHIC_CODE)
)
GO

-- A customer's degrees and programs; INSTITUTION is the master customer id of the institution
-- (Generated.CustomerInfo.CustomerEducations).
CREATE TABLE CUSTOMER_EDUCATION (
    MASTER_CUSTOMER_ID nvarchar(12) NOT NULL,
    SUB_CUSTOMER_ID int NOT NULL,
    INSTITUTION nvarchar(12) NOT NULL,
    INSTITUTION_NAME nvarchar(100) NULL,
    PROG_DEGREE_CODE nvarchar(24) NULL,
    PROG_TYPE_CODE nvarchar(24) NULL,
    BEGIN_DATE datetime NULL,
    END_DATE datetime NULL
)
GO

-- Application codes by subsystem and type (Generated.ApplicationInfo.ApplicationCodes); OPTION_2 'R' on a
-- CUS/PROG_DEGREE code makes the program type required.
CREATE TABLE APP_CODE (
    SUBSYSTEM nvarchar(8) NOT NULL,
    TYPE nvarchar(24) NOT NULL,
    CODE nvarchar(24) NOT NULL,
    DESCRIPTION nvarchar(100) NULL,
    OPTION_2 nvarchar(24) NULL,
    PRIMARY KEY (SUBSYSTEM, TYPE, CODE)
)
GO

-- Application parameters by subsystem and name (Generated.ApplicationInfo.ApplicationParameters, the
-- registration category period read by name).
CREATE TABLE APP_PARAMETER (
    SUBSYSTEM nvarchar(8) NOT NULL,
    PARAMETER_NAME nvarchar(60) NOT NULL,
    PARAMETER_VALUE nvarchar(255) NULL,
    DESCRIPTION nvarchar(255) NULL,
    COMMENTS nvarchar(255) NULL,
    PRIMARY KEY (SUBSYSTEM, PARAMETER_NAME)
)
GO

-- Products (User.ProductInfo.Products). USR_ISGROUP_FLAG 'Y' marks a product group; SORT_ORDER is set by
-- USP_PRODUCT_SORT_ORDER_SAVE; PRODUCT_CATEGORY and the USR_ columns are shown on the web membership view.
CREATE TABLE SELVIBEX (
    PRODUCT_ID int NOT NULL PRIMARY KEY,
    ORGANIZATION_ID nvarchar(24) NULL,
    ORGANIZATION_UNIT_ID nvarchar(24) NULL,
    SUBSYSTEM nvarchar(8) NULL,
    PRODUCT_CODE nvarchar(24) NULL,
    PARENT_PRODUCT nvarchar(24) NULL,
    SHORT_NAME nvarchar(60) NULL,
    PRODUCT_STATUS_CODE nvarchar(8) NULL,
    VALID_FLAG char(1) NULL,
    AVAILABLE_DATE datetime NULL,
    USR_ISGROUP_FLAG char(1) NULL,
    SORT_ORDER int NULL,
    PRODUCT_CATEGORY nvarchar(60) NULL,
    USR_IS_EDUCATION_REQUIRED char(1) NULL,
    USR_LETTER_UPLOAD_NUMBER int NULL,
    MODOPER nvarchar(30) NULL,
    MODDATE datetime NULL
)
GO

-- The active membership products a web visitor may join with (Generated.WebInfo.WebMembershipJoinProductsViewList).
CREATE VIEW VW_WEB_MEMBERSHIP_JOIN_PRODUCTS AS
    SELECT PRODUCT_ID, PRODUCT_ID AS UNIQUE_ID, ORGANIZATION_ID, ORGANIZATION_UNIT_ID, PRODUCT_CODE, SHORT_NAME,
           PRODUCT_CATEGORY, USR_IS_EDUCATION_REQUIRED, USR_LETTER_UPLOAD_NUMBER
      FROM SELVIBEX
     WHERE SUBSYSTEM = 'MBR' AND PRODUCT_STATUS_CODE = 'A'
GO

-- Orders (User.OrderInfo.OrderMasters).
CREATE TABLE ORDER_MASTER (
    ORDER_NO nvarchar(13) NOT NULL PRIMARY KEY,
    MASTER_CUSTOMER_ID nvarchar(12) NULL,
    SUB_CUSTOMER_ID int NULL,
    ORDER_DATE datetime NULL
)
GO

-- The report definition file an organization unit prints with, per output type and subsystem (ALL: every
-- subsystem); read by OrderMasters.GetReportDefinitionFile.
CREATE TABLE ORD660_FORMAT_MAP (
    ORGANIZATION_ID nvarchar(24) NOT NULL,
    ORGANIZATION_UNIT_ID nvarchar(24) NOT NULL,
    SUBSYSTEM nvarchar(8) NOT NULL,
    OUTPUT_TYPE nvarchar(8) NOT NULL,
    REPORT_DEFINITION_FILE nvarchar(255) NOT NULL,
    PRIMARY KEY (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, SUBSYSTEM, OUTPUT_TYPE)
)
GO

-- The registration categories an organization unit defines, in SORT_ORDER (1 first).
CREATE TABLE USR_REG_CATEGORY_DEFINITION (
    ORGANIZATION_ID nvarchar(24) NOT NULL,
    ORGANIZATION_UNIT_ID nvarchar(24) NOT NULL,
    REGISTRATION_CATEGORY nvarchar(24) NOT NULL,
    DESCRIPTION nvarchar(100) NULL,
    SORT_ORDER int NULL,
    PRIMARY KEY (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, REGISTRATION_CATEGORY)
)
GO

-- What qualifies a customer for a category in a period: a demographic code, a membership product or group,
-- a member organization unit.
CREATE TABLE USR_REG_CATEGORY_CRITERIA (
    ORGANIZATION_ID nvarchar(24) NOT NULL,
    ORGANIZATION_UNIT_ID nvarchar(24) NOT NULL,
    REGISTRATION_CATEGORY nvarchar(24) NOT NULL,
    BEGIN_DATE datetime NULL,
    END_DATE datetime NULL,
    DEMOGRAPHIC_CODE nvarchar(24) NULL,
    MEMBER_ORGANIZATION_ID nvarchar(24) NULL,
    MEMBER_PRODUCT nvarchar(24) NULL,
    MEMBER_GROUP nvarchar(24) NULL
)
GO

-- The registration categories of customers, set by the system (MANUAL_FLAG 'N') or by hand ('Y').
CREATE TABLE USR_REGISTRATION_CATEGORY (
    MASTER_CUSTOMER_ID nvarchar(12) NOT NULL,
    SUB_CUSTOMER_ID int NOT NULL,
    REGISTRATION_CATEGORY nvarchar(24) NOT NULL,
    MANUAL_FLAG char(1) NOT NULL,
    BEGIN_DATE datetime NOT NULL,
    END_DATE datetime NULL
)
GO

-- The registration category a customer qualifies for in an organization unit: of the categories with a
-- criterion in force today whose demographic code the customer holds, the first in sort order. One row
-- (REGISTRATION_CATEGORY, CATEGORY_DESCRIPTION) or none.
CREATE PROCEDURE usp_UserGetQualifiedRegistrationCategory
    @ip_org_unit_id nvarchar(24),
    @ip_master_customer_id nvarchar(12),
    @ip_sub_customer_id int,
    @ip_IsTestMode char(1) = 'Y'
AS
BEGIN
    SELECT TOP 1 d.REGISTRATION_CATEGORY, d.DESCRIPTION AS CATEGORY_DESCRIPTION
      FROM USR_REG_CATEGORY_DEFINITION d
     INNER JOIN USR_REG_CATEGORY_CRITERIA c
        ON c.ORGANIZATION_UNIT_ID = d.ORGANIZATION_UNIT_ID AND c.REGISTRATION_CATEGORY = d.REGISTRATION_CATEGORY
     INNER JOIN CUSTOMER_DEMOGRAPHIC g
        ON g.DEMOGRAPHIC_CODE = c.DEMOGRAPHIC_CODE
     WHERE d.ORGANIZATION_UNIT_ID = @ip_org_unit_id
       AND g.MASTER_CUSTOMER_ID = @ip_master_customer_id
       AND g.SUB_CUSTOMER_ID = @ip_sub_customer_id
       AND (c.BEGIN_DATE IS NULL OR c.BEGIN_DATE <= GETDATE())
       AND (c.END_DATE IS NULL OR c.END_DATE >= GETDATE())
     ORDER BY d.SORT_ORDER
    RETURN 0
END
GO

-- Saves the order of products chosen in a list: @Selected_Members_XML holds their ids in that order as
-- <PRODUCT_ID>n</PRODUCT_ID> elements; each gets its position (1 first) as SORT_ORDER.
CREATE PROCEDURE USP_PRODUCT_SORT_ORDER_SAVE
    @Selected_Members_XML nvarchar(max),
    @User_Id nvarchar(30)
AS
BEGIN
    DECLARE @Position int
    DECLARE @Start int
    DECLARE @End int
    SET @Position = 0
    SET @Start = CHARINDEX('<PRODUCT_ID>', @Selected_Members_XML)
    WHILE @Start > 0
    BEGIN
        SET @End = CHARINDEX('</PRODUCT_ID>', @Selected_Members_XML, @Start)
        SET @Position = @Position + 1
        UPDATE SELVIBEX SET SORT_ORDER = @Position, MODOPER = @User_Id, MODDATE = GETDATE()
         WHERE PRODUCT_ID = CAST(SUBSTRING(@Selected_Members_XML, @Start + 12, @End - @Start - 12) AS int)
        SET @Start = CHARINDEX('<PRODUCT_ID>', @Selected_Members_XML, @End)
    END
    RETURN 0
END
GO
