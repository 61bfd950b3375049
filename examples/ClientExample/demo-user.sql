-- Run data of the README example, not part of the schema: the stand-in loads it with a second --schema.
-- The README example's user: login jsmith, password Secret1, in organisation ORG1 / UNIT1.
-- PASSWORD is HMAC-SHA1 keyed by the UTF-32 password over the UTF-32 login (PasswordHashsumCalculationHelper).
INSERT INTO PSM_USER (USER_ID, NETWORK_ID, LANGUAGE_CODE, ACTIVE_FLAG) VALUES ('jsmith', NULL, 'EN', 'Y')
GO
INSERT INTO PSM_ORGUNIT_MEMBER (USER_ID, ORG_ID, ORG_UNIT_ID, DEFAULT_FLAG) VALUES ('jsmith', 'ORG1', 'UNIT1', 'Y')
GO
INSERT INTO PSM_USER_PASSWORD (USER_ID, PASSWORD) VALUES ('jsmith', 0xb429717456519f0de319dab681a31db7ffb84733)
GO
INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES ('000000000001', 0, 'Jane Doe', 'ACTIVE')
GO
