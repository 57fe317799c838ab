-- 002_IxvaRio: the user-defined pick lists that ctlLookup reads when 011's SetupLookup finds RefUDFCombo rows.
CREATE TABLE IF NOT EXISTS RefUDFCombo (Tab_LinkID INT, Col_ID INT, Code VARCHAR(50), Description VARCHAR(255),
  SortOrder INT);
