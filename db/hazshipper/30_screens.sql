-- The reference screens the main menu opens (frmSW -> ctlReference.InitReference with TableNumber = Tab_LinkID), in
-- their plainest working form. The rows live in the company database (objRefCommonDB) also for the screens whose
-- data is in HAZMAT (11, 14, 15). One tab each; fields stack down the tab in TabIndex order. RefColumn.Visible 'Y'
-- marks an editable field (with Enabled 'Y' it shows the edit buttons), CCombo 'Y' a lookup (its RefCombo rows name
-- the list screen's columns, the bound one first), Encrypt 'Y' a value kept through xx_crypt, CheckType 'Y' a check
-- box stored as a number. The fields the screen's handlers (007 ScreenWizardCode) name are on each screen (the Company screen's Replace
-- Company ID button among them: SWReCalc shows it for the master password only).
-- Screen 140 (Modes) is the list behind the mode lookups; the menu does not open it. Screens 53-56 are the pages of
-- the startup wizard (VelsaRia.frmStartupWizard, FormOnly on the company's Company row): location, defaults (the
-- fields ScreenWizardCode.SetLookups names for 54, as on 7), UPS book numbers (EODStart fills EODEnd and EODNumber
-- through CompanyValidate), FedEx (UseFedExForm and UseFedExLarge exclude each other there).

INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, DefWhereClause, Default2Search) VALUES
  (3, 'SecGroups', 'Groups', NULL, 'N'),
  (4, 'SecUsers', 'Employees', NULL, 'N'),
  (5, 'Customers', 'Customers', NULL, 'N'),
  (6, 'Carriers', 'Carriers', NULL, 'N'),
  (7, 'Company', 'Company', NULL, 'N'),
  (8, 'InnerPackaging', 'Inner Packaging', NULL, 'N'),
  (9, 'OuterPackaging', 'Outer Packaging', NULL, 'N'),
  (10, 'TechnicalNames', 'Technical Names', NULL, 'N'),
  (11, 'Regulations', 'Regulations', NULL, 'N'),
  (14, 'Labels_Classes', 'Labels', NULL, 'N'),
  (15, 'Hazmat', 'Hazardous Materials', 'Hazmat.RegType = 1', 'N'),
  (22, 'Shipments', 'Templates', 'Shipments.Template <> 0 AND Shipments.RegType = 1', 'N'),
  (28, 'Shipments', 'Shipments', 'Shipments.Template = 0 AND Shipments.RegType = 1', 'N'),
  (32, 'Countries', 'Countries', NULL, 'N'),
  (60, 'Departments', 'Departments', NULL, 'N'),
  (72, 'Reports', 'Report Defaults', NULL, 'N'),
  (140, 'Modes', 'Modes', NULL, 'N'),
  (53, 'Company', 'Company Location', NULL, 'N'),
  (54, 'Company', 'Company Defaults', NULL, 'N'),
  (55, 'Company', 'UPS Shipping Information', NULL, 'N'),
  (56, 'Company', 'FedEx Shipping Information', NULL, 'N');
-- The wizard pages edit the company's own row: no Add there (nor its Ctrl+A / Ctrl+R hot keys, which HideAdd turns off).
UPDATE RefParent SET HideAdd = 'Y' WHERE Tab_LinkID BETWEEN 53 AND 56;

INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES
  (3, -1, 'N', 'RowID'),
  (4, -1, 'N', 'RowID'),
  (5, -1, 'C', 'CustomerID'),
  (6, -1, 'N', 'RowID'),
  (7, -1, 'C', 'CompanyID'),
  (8, -1, 'N', 'RowID'),
  (9, -1, 'N', 'OuterPackID'),
  (10, -1, 'N', 'TechNamesID'),
  (11, -1, 'C', 'RegulationID'),
  (14, -1, 'N', 'LabelID'),
  (15, -1, 'N', 'HazmatID'),
  (22, -1, 'N', 'ShipmentID'),
  (28, -1, 'N', 'ShipmentID'),
  (32, -1, 'N', 'RowID'),
  (60, -1, 'N', 'RowID'),
  (72, -1, 'N', 'RowID'),
  (140, -1, 'N', 'ModeId'),
  (53, -1, 'C', 'CompanyID'),
  (54, -1, 'C', 'CompanyID'),
  (55, -1, 'C', 'CompanyID'),
  (56, -1, 'C', 'CompanyID');

INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES
  (3, 1, 1, 'General'),
  (4, 1, 1, 'General'),
  (5, 1, 1, 'General'),
  (6, 1, 1, 'General'),
  (7, 1, 1, 'General'),
  (8, 1, 1, 'General'),
  (9, 1, 1, 'General'),
  (10, 1, 1, 'General'),
  (11, 1, 1, 'General'),
  (14, 1, 1, 'General'),
  (15, 1, 1, 'General'),
  (22, 1, 1, 'General'),
  (28, 1, 1, 'General'),
  (32, 1, 1, 'General'),
  (60, 1, 1, 'General'),
  (72, 1, 1, 'General'),
  (140, 1, 1, 'General'),
  (53, 1, 1, 'General'),
  (54, 1, 1, 'General'),
  (55, 1, 1, 'General'),
  (56, 1, 1, 'General');

INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText) VALUES
  (3, 1, 'Group Number', 'FIELD1', 'Group Number', 'C', 'Y', 'N', 'Y', 'Y', 'Y', 'A', 'N', 1, NULL),
  (3, 2, 'Group Name', 'FIELD2', 'Group Name', 'C', 'N', 'N', 'Y', 'Y', 'Y', 'E', 'N', 2, NULL),
  (4, 1, 'User ID', 'FIELD4', 'User ID', 'C', 'Y', 'N', 'Y', 'Y', 'Y', 'A', 'N', 1, NULL),
  (4, 2, 'First Name', 'FIELD2', 'First Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (4, 3, 'Last Name', 'FIELD3', 'Last Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (4, 4, 'Title', 'TITLE', 'Title', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (4, 5, 'Department', 'DEPARTMENT', 'Department', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (4, 6, 'All Departments', 'ALLDEPARTMENTS', 'All Departments', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 6, NULL),
  (4, 7, 'User Number', 'FIELD1', 'User Number', 'C', 'N', 'N', 'Y', 'N', 'Y', 'E', 'N', 7, NULL),
  (4, 8, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 8, NULL),
  (4, 9, 'Upload Signature', 'CMDUPLOADSIG', 'Upload Signature', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 9, 'Upload Signature'),
  (4, 10, 'Full Name', 'FULLNAME', 'Full Name', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 10, NULL),
  (4, 11, 'Password', 'FIELD6', 'Password', 'C', 'N', 'N', 'Y', 'Y', 'Y', 'E', 'N', 11, NULL),
  (4, 12, 'Group', 'GROUPNBR', 'Group', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 12, NULL),
  (4, 13, 'Certified (49-CFR)', 'DATECERTIFIED', 'Certified (49-CFR)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 13, NULL),
  (4, 14, 'Expiration (49-CFR)', 'EXPIRATION', 'Expiration (49-CFR)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 14, NULL),
  (4, 15, 'Certified (IATA)', 'DATECERTIFIEDIATA', 'Certified (IATA)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 15, NULL),
  (4, 16, 'Expiration (IATA)', 'EXPIRATIONIATA', 'Expiration (IATA)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 16, NULL),
  (4, 17, 'Certified (IMO)', 'DATECERTIFIEDIMO', 'Certified (IMO)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 17, NULL),
  (4, 18, 'Expiration (IMO)', 'EXPIRATIONIMO', 'Expiration (IMO)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 18, NULL),
  (4, 19, 'Certified (TDG)', 'DATECERTIFIEDTDG', 'Certified (TDG)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 19, NULL),
  (4, 20, 'Expiration (TDG)', 'EXPIRATIONTDG', 'Expiration (TDG)', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 20, NULL),
  (5, 1, 'Customer ID', 'CUSTOMERID', 'Customer ID', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (5, 2, 'First Name', 'FIRSTNAME', 'First Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (5, 3, 'Last Name', 'LASTNAME', 'Last Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (5, 4, 'Organization', 'ORGANIZATIONNAME', 'Organization', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (5, 5, 'Address', 'ADDRESS', 'Address', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (5, 6, 'City', 'CITY', 'City', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (5, 7, 'State', 'STATE', 'State', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (5, 8, 'Postal Code', 'POSTALCODE', 'Postal Code', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 8, NULL),
  (5, 9, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 9, NULL),
  (5, 10, 'Phone', 'PHONENUMBER', 'Phone', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 10, NULL),
  (5, 11, 'Inactive', 'INACTIVE', 'Inactive', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 11, NULL),
  (5, 12, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 12, NULL),
  (6, 1, 'Carrier', 'CARRIER', 'Carrier', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (6, 2, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 2, NULL),
  (7, 1, 'Name', 'NAME', 'Name', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (7, 2, 'Address', 'ADDRESS', 'Address', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (7, 3, 'City', 'CITY', 'City', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (7, 4, 'State', 'STATE', 'State', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (7, 5, 'Zip', 'ZIP', 'Zip', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (7, 6, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (7, 7, 'Default Customer', 'CUSTOMERID', 'Default Customer', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (7, 8, 'Default Mode (49-CFR)', 'DEFAULTMODE', 'Default Mode (49-CFR)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 8, NULL),
  (7, 9, 'Default Mode (IATA)', 'DEFAULTMODEIATA', 'Default Mode (IATA)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 9, NULL),
  (7, 10, 'Default Mode (IMO)', 'DEFAULTMODEIMO', 'Default Mode (IMO)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 10, NULL),
  (7, 11, 'Default Mode (TDG)', 'DEFAULTMODETDG', 'Default Mode (TDG)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 11, NULL),
  (7, 12, 'Uninstalled', 'UNINSTALLED', 'Uninstalled', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 12, NULL),
  (7, 13, 'Use OP950', 'USEOP950', 'Use OP950', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 13, NULL),
  (7, 14, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 14, NULL),
  (7, 15, 'Replace Company ID', 'CMDREPLACECOMPANYID', 'Replace Company ID', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 15, 'Replace Company ID'),
  (7, 16, 'Emergency #', 'EMERGENCYNUM', 'Emergency #', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 16, NULL),
  (7, 17, 'UPS Emergency #', 'UPSEMERGENCYNUM', 'UPS Emergency #', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 17, NULL),
  (7, 18, 'Load Station', 'LOADSTATION', 'Load Station', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 18, NULL),
  (8, 1, 'Inner Pack', 'INNERPACK', 'Inner Pack', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (8, 2, 'Description', 'INNERPACKAGING', 'Description', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (8, 3, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (8, 4, 'Inner Pack ID', 'INNERPACKID', 'Inner Pack ID', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (8, 5, 'Row', 'ROWID', 'Row', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 5, NULL),
  (8, 6, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 6, NULL),
  (9, 1, 'Outer Pack ID', 'OUTERPACKID', 'Outer Pack ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (9, 2, 'Outer Pack', 'OUTERPACK', 'Outer Pack', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (9, 3, 'Description', 'DESCRIPTION', 'Description', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (9, 4, 'CFR Code', 'CFRCODE', 'CFR Code', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (9, 5, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (9, 6, 'DOT-E Spec', 'DOTESPEC', 'DOT-E Spec', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 6, NULL),
  (9, 7, 'V Rated', 'VRATED', 'V Rated', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (9, 8, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 8, NULL),
  (10, 1, 'Technical Name', 'TECHNICALNAME', 'Technical Name', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (10, 2, 'UN Number', 'UNNUM', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (10, 3, 'RQ', 'RQ', 'RQ', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (10, 4, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 4, NULL),
  (10, 5, 'Tech Names ID', 'TECHNAMESID', 'Tech Names ID', 'S', 'N', 'N', 'N', 'N', 'Y', 'A', 'N', 5, NULL),
  (11, 1, 'Regulation', 'REGULATIONID', 'Regulation', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (11, 2, 'Description', 'DESCRIPTION', 'Description', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (11, 3, 'Ship Pop-up', 'SHIPPOP', 'Ship Pop-up', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (11, 4, 'Regulation Type', 'REGTYPE', 'Regulation Type', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 4, NULL),
  (11, 5, 'Description (HTML)', 'DESCRIPTIONHTML', 'Description (HTML)', 'M', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 5, NULL),
  (11, 6, 'Search', 'TXTSEARCH', 'Search', 'Z', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, 'Search'),
  (14, 1, 'Label', 'LABELID', 'Label', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (14, 2, 'Class', 'CLASS', 'Class', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (14, 3, 'Description', 'DESCRIPTION', 'Description', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (14, 4, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 4, NULL),
  (15, 1, 'UN Number', 'UNNUM', 'UN Number', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (15, 2, 'Proper Shipping Name', 'MATERIAL', 'Proper Shipping Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (15, 3, 'Class', 'CLASS', 'Class', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (15, 4, 'Packing Group', 'PKGROUP', 'Packing Group', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (15, 5, 'Labels', 'LABELS', 'Labels', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (15, 6, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 6, NULL),
  (15, 7, 'Activity', 'ACTIVITY', 'Activity', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Activity'),
  (15, 8, 'Hazmat ID', 'HAZMATID', 'Hazmat ID', 'S', 'N', 'N', 'N', 'N', 'Y', 'A', 'N', 8, NULL),
  (22, 1, 'Template', 'TEMPLATENAME', 'Template', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (22, 2, 'Customer', 'CUSTOMERID', 'Customer', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (22, 3, 'Department', 'DEPARTMENT', 'Department', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (22, 4, 'Mode', 'MODEID', 'Mode', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (22, 5, 'MSDS File', 'MSDSFILENAME', 'MSDS File', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (22, 6, 'MSDS File...', 'CMDMSDSFILENAME', 'MSDS File...', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, 'MSDS File...'),
  (22, 7, 'Show MSDS', 'CMDMSDSGO', 'Show MSDS', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Show MSDS'),
  (22, 8, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 8, NULL),
  (28, 1, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (28, 2, 'Ship Date', 'SHIPDATE', 'Ship Date', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (28, 3, 'Customer Name', 'CUSTNAME', 'Customer Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (28, 4, 'Customer', 'CUSTOMERID', 'Customer', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (28, 5, 'Department', 'DEPARTMENT', 'Department', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (28, 6, 'Mode', 'MODEID', 'Mode', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (28, 7, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 7, NULL),
  (32, 1, 'Country', 'COUNTRY', 'Country', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (32, 2, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 2, NULL),
  (60, 1, 'Department', 'DEPARTMENT', 'Department', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (60, 2, 'Name', 'NAME', 'Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (60, 3, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (60, 4, 'Inactive', 'INACTIVE', 'Inactive', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 4, NULL),
  (60, 5, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 5, NULL),
  (72, 1, 'Report', 'REPORTNAME', 'Report', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (72, 2, 'Printer', 'PRINTERNAME', 'Printer', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (72, 3, 'Department', 'DEPARTMENT', 'Department', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (72, 4, 'Top Margin', 'TOPMARGIN', 'Top Margin', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (72, 5, 'Left Margin', 'LEFTMARGIN', 'Left Margin', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (72, 6, 'Right Margin', 'RIGHTMARGIN', 'Right Margin', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (72, 7, 'Bottom Margin', 'BOTTOMMARGIN', 'Bottom Margin', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (72, 8, 'Copies', 'COPIES', 'Copies', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 8, NULL),
  (72, 9, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 9, NULL),
  (140, 1, 'Mode', 'MODEID', 'Mode', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (140, 2, 'Description', 'MODEDESC', 'Description', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (140, 3, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (53, 1, 'Name', 'NAME', 'Name', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (53, 2, 'Address', 'ADDRESS', 'Address', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (53, 3, 'City', 'CITY', 'City', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (53, 4, 'State', 'STATE', 'State', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (53, 5, 'Zip', 'ZIP', 'Zip', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (53, 6, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (53, 7, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 7, NULL),
  (54, 1, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (54, 2, 'Default Customer', 'CUSTOMERID', 'Default Customer', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (54, 3, 'Default Mode (49-CFR)', 'DEFAULTMODE', 'Default Mode (49-CFR)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (54, 4, 'Default Mode (IATA)', 'DEFAULTMODEIATA', 'Default Mode (IATA)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (54, 5, 'Default Mode (IMO)', 'DEFAULTMODEIMO', 'Default Mode (IMO)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (54, 6, 'Default Mode (TDG)', 'DEFAULTMODETDG', 'Default Mode (TDG)', 'C', 'N', 'Y', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (54, 7, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 7, NULL),
  (55, 1, 'UPS Book Start', 'EODSTART', 'UPS Book Start', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (55, 2, 'UPS Book End', 'EODEND', 'UPS Book End', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (55, 3, 'Next UPS Number', 'EODNUMBER', 'Next UPS Number', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (55, 4, 'UPS Laser Form', 'UPSLASERFORM', 'UPS Laser Form', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 4, NULL),
  (55, 5, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 5, NULL),
  (56, 1, 'FedEx Shipper Name', 'FEDEXSHIPPERNAME', 'FedEx Shipper Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (56, 2, 'Next FedEx Number', 'FEDEXEODNUMBER', 'Next FedEx Number', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (56, 3, 'Use FedEx Form', 'USEFEDEXFORM', 'Use FedEx Form', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 3, NULL),
  (56, 4, 'Use FedEx Large Form', 'USEFEDEXLARGE', 'Use FedEx Large Form', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 4, NULL),
  (56, 5, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 5, NULL);

-- A check box or a button has no caption to stack under, so it is placed (CTop in twips) in the rows after the
-- fields with captions.
UPDATE RefColumn SET CTop = 2625, CSize = 3000 WHERE Tab_LinkID = 4 AND Col_ID = 6;
-- A user's password is kept through xx_crypt as LogUserIn reads it; a new material takes the next HazmatID from
-- HAZMAT's SeqNumbers and the 49-CFR regulation; a new technical name the next TechNamesID from the company's.
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'HazmatID' WHERE Tab_LinkID = 15 AND Col_ID = 8;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'TechNamesID' WHERE Tab_LinkID = 10 AND Col_ID = 5;
UPDATE RefColumn SET CDefVal = '1' WHERE Tab_LinkID = 15 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 5025, CSize = 3000 WHERE Tab_LinkID = 5 AND Col_ID = 11;
UPDATE RefColumn SET CTop = 6945, CSize = 3000 WHERE Tab_LinkID = 7 AND Col_ID = 12;
UPDATE RefColumn SET CTop = 7425, CSize = 3000 WHERE Tab_LinkID = 7 AND Col_ID = 13;
UPDATE RefColumn SET CTop = 7905, CSize = 3000 WHERE Tab_LinkID = 7 AND Col_ID = 15;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 9 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 2625, CSize = 3000 WHERE Tab_LinkID = 22 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 22 AND Col_ID = 7;
UPDATE RefColumn SET CTop = 1665, CSize = 3000 WHERE Tab_LinkID = 55 AND Col_ID = 4;
UPDATE RefColumn SET CTop = 1185, CSize = 3000 WHERE Tab_LinkID = 56 AND Col_ID = 3;
UPDATE RefColumn SET CTop = 1665, CSize = 3000 WHERE Tab_LinkID = 56 AND Col_ID = 4;
UPDATE RefColumn SET CTop = 1665, CSize = 3000 WHERE Tab_LinkID = 60 AND Col_ID = 4;

INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES
  (3, 1, 'Group Number', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (3, 2, 'Group Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (4, 1, 'User ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (4, 2, 'First Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (4, 3, 'Last Name', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (5, 1, 'Customer ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (5, 2, 'First Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (5, 3, 'Last Name', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (6, 1, 'Carrier', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (7, 1, 'Name', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (8, 1, 'Inner Pack', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (8, 2, 'Description', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (8, 3, 'Regulation', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (9, 1, 'Outer Pack ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (9, 2, 'Outer Pack', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (9, 3, 'Description', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (10, 1, 'Technical Name', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (10, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (11, 1, 'Regulation', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (11, 2, 'Description', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (14, 1, 'Label', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (14, 2, 'Class', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (14, 3, 'Description', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (14, 4, 'Regulation', '', 1000, 'N', 4, 'Y', 'Y', 0),
  (15, 1, 'UN Number', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (15, 2, 'Proper Shipping Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (15, 3, 'Class', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (15, 4, 'Packing Group', '', 1500, 'N', 4, 'Y', 'Y', 0),
  (22, 1, 'Template', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (22, 2, 'Customer', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (28, 1, 'Shipment', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (28, 2, 'Ship Date', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (28, 3, 'Customer Name', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (32, 1, 'Country', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (60, 1, 'Department', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (60, 2, 'Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (72, 1, 'Report', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (72, 2, 'Printer', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (140, 1, 'Mode', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (140, 2, 'Description', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (140, 3, 'Regulation', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (53, 1, 'Name', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (54, 1, 'Country', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (55, 1, 'UPS Book Start', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (56, 1, 'FedEx Shipper Name', 'A', 1500, 'N', 1, 'Y', 'Y', 0);

INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Col2Sort, Combo_Ref, CSize) VALUES
  (7, 7, 5, 1, 0, 'Y', 'Y', 1, 1000),
  (7, 7, 5, 3, 0, 'N', 'N', 2, 1500),
  (22, 2, 5, 1, 0, 'Y', 'Y', 1, 1000),
  (22, 2, 5, 3, 0, 'N', 'N', 2, 1500),
  (28, 4, 5, 1, 0, 'Y', 'Y', 1, 1000),
  (28, 4, 5, 3, 0, 'N', 'N', 2, 1500),
  (7, 8, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (7, 8, 140, 2, 0, 'N', 'N', 2, 1500),
  (7, 8, 140, 3, 0, 'N', 'N', 3, 1500),
  (7, 9, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (7, 9, 140, 2, 0, 'N', 'N', 2, 1500),
  (7, 9, 140, 3, 0, 'N', 'N', 3, 1500),
  (7, 10, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (7, 10, 140, 2, 0, 'N', 'N', 2, 1500),
  (7, 10, 140, 3, 0, 'N', 'N', 3, 1500),
  (7, 11, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (7, 11, 140, 2, 0, 'N', 'N', 2, 1500),
  (7, 11, 140, 3, 0, 'N', 'N', 3, 1500),
  (8, 4, 8, 4, 0, 'Y', 'Y', 1, 1000),
  (8, 4, 8, 1, 0, 'N', 'N', 2, 1500),
  (8, 4, 8, 3, 0, 'N', 'N', 3, 1500),
  (72, 3, 60, 1, 0, 'Y', 'Y', 1, 1000),
  (72, 3, 60, 2, 0, 'N', 'N', 2, 1500),
  (72, 3, 60, 5, 0, 'N', 'N', 3, 1500),
  (54, 2, 5, 1, 0, 'Y', 'Y', 1, 1000),
  (54, 2, 5, 3, 0, 'N', 'N', 2, 1500),
  (54, 3, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (54, 3, 140, 2, 0, 'N', 'N', 2, 1500),
  (54, 3, 140, 3, 0, 'N', 'N', 3, 1500),
  (54, 4, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (54, 4, 140, 2, 0, 'N', 'N', 2, 1500),
  (54, 4, 140, 3, 0, 'N', 'N', 3, 1500),
  (54, 5, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (54, 5, 140, 2, 0, 'N', 'N', 2, 1500),
  (54, 5, 140, 3, 0, 'N', 'N', 3, 1500),
  (54, 6, 140, 1, 0, 'Y', 'Y', 1, 1000),
  (54, 6, 140, 2, 0, 'N', 'N', 2, 1500),
  (54, 6, 140, 3, 0, 'N', 'N', 3, 1500);

-- The screens the menu, the startup wizard and the NOTOC list open beyond those above (008 mdiMain, ProjectMain,
-- HazShipperOnly), each on the table its handlers (ScreenWizardCode, ClientServerCode) read, with the fields and
-- buttons they name. 113 is the detail of 114, shown on its tab. A number field flagged S takes its next value from
-- SeqNumbers. Training Maintenance (68) opens an Access training database, which does not run here.
INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, DefWhereClause, Default2Search) VALUES
  (16, 'RadioActive', 'Radioactives', NULL, 'N'),
  (17, 'Conversions', 'Conversion Units', NULL, 'N'),
  (18, 'Explosive', 'Explosives', NULL, 'N'),
  (19, 'OrganicPacking', 'Organic Packing', NULL, 'N'),
  (20, 'Organic', 'Organic', NULL, 'N'),
  (27, 'NewExplosive', 'Explosives Maintenance', NULL, 'N'),
  (37, 'IATARegs', 'Packaging Instructions (IATA)', NULL, 'N'),
  (38, 'Operators', 'Operator Variations (IATA)', NULL, 'N'),
  (39, 'StateVars', 'State Variations (IATA)', NULL, 'N'),
  (50, 'Shipments', 'NOTOC', 'Shipments.Template = 0 AND Shipments.RegType = 2', 'N'),
  (52, 'Certification', 'Certifications', NULL, 'N'),
  (73, 'Hazmat', 'Emergency Response Guidebook', 'Hazmat.RegType = 1', 'N'),
  (83, 'IMORegs', 'Packaging Instructions (IMO)', NULL, 'N'),
  (88, 'RQTable', 'Hazardous Substances', NULL, 'N'),
  (101, 'Countries', 'Countries (Secured)', NULL, 'N'),
  (107, 'Excepted', 'Excepted Quantities', NULL, 'N'),
  (114, 'CFRRegs', 'Packaging Instructions (CFR)', NULL, 'N'),
  (113, 'CFRRegsDetail', 'Packaging Instructions (CFR) Detail', NULL, 'N'),
  (132, 'ADRRegs', 'Packaging Instructions (ADR)', NULL, 'N');

INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES
  (16, -1, 'N', 'RadioActiveID'),
  (17, -1, 'N', 'RowID'),
  (18, -1, 'N', 'RowID'),
  (19, -1, 'N', 'OrganicPackID'),
  (20, -1, 'N', 'OrganicID'),
  (27, -1, 'N', 'RowID'),
  (37, -1, 'N', 'RowID'),
  (38, -1, 'N', 'RowID'),
  (39, -1, 'N', 'RowID'),
  (50, -1, 'N', 'ShipmentID'),
  (52, -1, 'N', 'CertID'),
  (73, -1, 'N', 'HazmatID'),
  (83, -1, 'N', 'IMORegsID'),
  (88, -1, 'N', 'RQID'),
  (101, -1, 'N', 'RowID'),
  (107, -1, 'N', 'RowID'),
  (114, -1, 'N', 'CFRRegsID'),
  (113, -1, 'N', 'CFRRegsDetailID'),
  (132, -1, 'N', 'ADRRegsID');

INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES
  (16, 1, 1, 'General'),
  (17, 1, 1, 'General'),
  (18, 1, 1, 'General'),
  (19, 1, 1, 'General'),
  (20, 1, 1, 'General'),
  (27, 1, 1, 'General'),
  (37, 1, 1, 'General'),
  (38, 1, 1, 'General'),
  (39, 1, 1, 'General'),
  (50, 1, 1, 'General'),
  (52, 1, 1, 'General'),
  (73, 1, 1, 'General'),
  (83, 1, 1, 'General'),
  (88, 1, 1, 'General'),
  (101, 1, 1, 'General'),
  (107, 1, 1, 'General'),
  (114, 1, 1, 'General'),
  (113, 1, 1, 'General'),
  (132, 1, 1, 'General');

INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText) VALUES
  (16, 1, 'Radioactive ID', 'RADIOACTIVEID', 'Radioactive ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (16, 2, 'Nuclide', 'NUCLIDE', 'Nuclide', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (16, 3, 'Element', 'ELEMENT', 'Element', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (16, 4, 'A1 Value', 'A1VALUE', 'A1 Value', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (16, 5, 'A2 Value', 'A2VALUE', 'A2 Value', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (16, 6, 'RQ Limit', 'RQLIMIT', 'RQ Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (17, 1, 'Unit', 'UNITUNIT', 'Unit', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (17, 2, 'Factor', 'FACTOR', 'Factor', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (17, 3, 'Regulated Units', 'REGUNITS', 'Regulated Units', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (18, 1, 'UN Number', 'UNNUM', 'UN Number', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (18, 2, 'Packing Method', 'PACKMETHOD', 'Packing Method', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (19, 1, 'Organic Pack ID', 'ORGANICPACKID', 'Organic Pack ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (19, 2, 'Packing Type', 'PACKINGTYPE', 'Packing Type', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (19, 3, 'Description', 'DESCRIPTION', 'Description', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (19, 4, 'Inner Limit', 'INNERLIMIT', 'Inner Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (19, 5, 'Outer Limit', 'OUTERLIMIT', 'Outer Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (19, 6, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 6, NULL),
  (20, 1, 'Organic ID', 'ORGANICID', 'Organic ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (20, 2, 'UN Number', 'UNNUM', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (20, 3, 'Material', 'MATERIAL', 'Material', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (20, 4, 'Packing Method', 'PACKMETHOD', 'Packing Method', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (20, 5, 'Percentage', 'PERCENTAGE', 'Percentage', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (20, 6, 'Notes', 'NOTES', 'Notes', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (20, 7, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 7, NULL),
  (27, 1, 'Packing Method', 'PACKMETHOD', 'Packing Method', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (27, 2, 'Packing', 'PACKING', 'Packing', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (27, 3, 'Inner Receptacle', 'INNERREC', 'Inner Receptacle', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (27, 4, 'Intermediate', 'INTERMEDIATE', 'Intermediate', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (27, 5, 'Outer Receptacle', 'OUTERREC', 'Outer Receptacle', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (37, 1, 'Packing Instruction', 'CODEID', 'Packing Instruction', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (37, 2, 'UN Number', 'UNID', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (37, 3, 'Outer Packagings', 'OUTERPACKAGINGS', 'Outer Packagings', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (37, 4, 'Operator Variations', 'OPERATORVAR', 'Operator Variations', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (37, 5, 'State Variations', 'STATEVAR', 'State Variations', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (37, 6, 'No Inner', 'NOINNER', 'No Inner', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 6, NULL),
  (37, 7, 'No Single', 'NOSINGLE', 'No Single', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 7, NULL),
  (37, 8, 'Operator Variations...', 'CMDOPERVARS', 'Operator Variations...', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 8, 'Operator Variations...'),
  (37, 9, 'State Variations...', 'CMDSTATEVARS', 'State Variations...', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 9, 'State Variations...'),
  (37, 10, 'Update All Same PI', 'CMDUPDATE', 'Update All Same PI', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 10, 'Update All Same PI'),
  (38, 1, 'Operator Variation', 'CARRIERVAR', 'Operator Variation', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (38, 2, 'Variations', 'VARIATIONS', 'Variations', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (38, 3, 'Shipment', 'CMDSHIPMENT', 'Shipment', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, 'Shipment'),
  (39, 1, 'State Variation', 'STATEVAR', 'State Variation', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (39, 2, 'Variations', 'VARIATIONS', 'Variations', 'M', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (39, 3, 'Shipment', 'CMDSHIPMENT', 'Shipment', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, 'Shipment'),
  (50, 1, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (50, 2, 'Ship Date', 'SHIPDATE', 'Ship Date', 'D', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (50, 3, 'Customer Name', 'CUSTNAME', 'Customer Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (50, 4, 'Mode', 'MODEID', 'Mode', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (50, 5, 'Print NOTOC', 'CMDPRINTNOTOC', 'Print NOTOC', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, 'Print NOTOC'),
  (52, 1, 'Certification ID', 'CERTID', 'Certification ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (52, 2, 'Name', 'CERTNAME', 'Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (52, 3, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (52, 4, 'Mode', 'MODEID', 'Mode', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (52, 5, 'Report', 'REPORTNAME', 'Report', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (52, 6, 'All Modes', 'REGALL', 'All Modes', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 6, NULL),
  (52, 7, 'UPS All', 'UPSALL', 'UPS All', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 7, NULL),
  (52, 8, 'UPS Ground', 'UPSGROUND', 'UPS Ground', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 8, NULL),
  (52, 9, 'UPS Air', 'UPSAIR', 'UPS Air', 'B', 'N', 'N', 'N', 'Y', 'Y', 'E', 'Y', 9, NULL),
  (73, 1, 'UN Number', 'UNNUM', 'UN Number', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 1, NULL),
  (73, 2, 'Proper Shipping Name', 'MATERIAL', 'Proper Shipping Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (73, 3, 'ERG Number', 'ERGNUM', 'ERG Number', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (73, 4, 'Show ERG Guide', 'CMDERG', 'Show ERG Guide', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, 'Show ERG Guide'),
  (73, 5, 'Hazmat ID', 'HAZMATID', 'Hazmat ID', 'S', 'N', 'N', 'N', 'N', 'Y', 'A', 'N', 5, NULL),
  (73, 6, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 6, NULL),
  (83, 1, 'IMO Regs ID', 'IMOREGSID', 'IMO Regs ID', 'S', 'N', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (83, 2, 'UN Number', 'UNID', 'UN Number', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (83, 3, 'Metal Limit', 'METALLIMIT', 'Metal Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (83, 4, 'Glass Limit', 'GLASSLIMIT', 'Glass Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (83, 5, 'Plastics Limit', 'PLASTICSLIMIT', 'Plastics Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (83, 6, 'No Inner Limit', 'NOINNERLIMIT', 'No Inner Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (83, 7, 'Replicate to UN Number', 'CMDREPLICATE', 'Replicate to UN Number', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Replicate to UN Number'),
  (83, 8, 'Packing Instruction', 'PACKID', 'Packing Instruction', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (88, 1, 'RQ ID', 'RQID', 'RQ ID', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (88, 2, 'Technical Name', 'TECHNICALNAME', 'Technical Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (88, 3, 'RQ Value', 'RQVALUE', 'RQ Value', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (101, 1, 'Country', 'COUNTRY', 'Country', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (101, 2, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 2, NULL),
  (107, 1, 'Inner', 'EINNER', 'Inner', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (107, 2, 'Outer', 'EOUTER', 'Outer', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (107, 3, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (107, 4, 'Code', 'EQVALUE', 'Code', 'C', 'Y', 'N', 'N', 'Y', 'Y', 'A', 'N', 2, NULL),
  (114, 1, 'CFR Regs ID', 'CFRREGSID', 'CFR Regs ID', 'S', 'N', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (114, 2, 'UN Number', 'UNID', 'UN Number', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (114, 3, 'Metal Limit', 'METALLIMIT', 'Metal Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (114, 4, 'Glass Limit', 'GLASSLIMIT', 'Glass Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (114, 5, 'Plastics Limit', 'PLASTICSLIMIT', 'Plastics Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (114, 6, 'No Inner Limit', 'NOINNERLIMIT', 'No Inner Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (114, 7, 'Replicate to UN Number', 'CMDREPLICATE', 'Replicate to UN Number', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Replicate to UN Number'),
  (113, 1, 'Detail ID', 'CFRREGSDETAILID', 'Detail ID', 'S', 'N', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (113, 2, 'CFR Regs ID', 'CFRREGSID', 'CFR Regs ID', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (113, 3, 'PG I', 'PGI', 'PG I', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (113, 4, 'PG II', 'PGII', 'PG II', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (113, 5, 'PG III', 'PGIII', 'PG III', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (113, 6, 'Metal Limit', 'METALLIMIT', 'Metal Limit', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (132, 1, 'ADR Regs ID', 'ADRREGSID', 'ADR Regs ID', 'S', 'N', 'N', 'N', 'Y', 'Y', 'A', 'N', 1, NULL),
  (132, 2, 'UN Number', 'UNID', 'UN Number', 'N', 'Y', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (132, 3, 'Replicate to UN Number', 'CMDREPLICATE', 'Replicate to UN Number', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, 'Replicate to UN Number');

UPDATE RefColumn SET CTop = 2625, CSize = 3000 WHERE Tab_LinkID = 37 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 37 AND Col_ID = 7;
UPDATE RefColumn SET CTop = 3585, CSize = 3000 WHERE Tab_LinkID = 37 AND Col_ID = 8;
UPDATE RefColumn SET CTop = 4065, CSize = 3000 WHERE Tab_LinkID = 37 AND Col_ID = 9;
UPDATE RefColumn SET CTop = 4545, CSize = 3000 WHERE Tab_LinkID = 37 AND Col_ID = 10;
UPDATE RefColumn SET CTop = 1185, CSize = 3000 WHERE Tab_LinkID = 38 AND Col_ID = 3;
UPDATE RefColumn SET CTop = 1185, CSize = 3000 WHERE Tab_LinkID = 39 AND Col_ID = 3;
UPDATE RefColumn SET CTop = 2145, CSize = 3000 WHERE Tab_LinkID = 50 AND Col_ID = 5;
UPDATE RefColumn SET CTop = 2625, CSize = 3000 WHERE Tab_LinkID = 52 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 52 AND Col_ID = 7;
UPDATE RefColumn SET CTop = 3585, CSize = 3000 WHERE Tab_LinkID = 52 AND Col_ID = 8;
UPDATE RefColumn SET CTop = 4065, CSize = 3000 WHERE Tab_LinkID = 52 AND Col_ID = 9;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'HazmatID' WHERE Tab_LinkID = 73 AND Col_ID = 5;
UPDATE RefColumn SET CTop = 1665, CSize = 3000 WHERE Tab_LinkID = 73 AND Col_ID = 4;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'IMORegsID' WHERE Tab_LinkID = 83 AND Col_ID = 1;
UPDATE RefColumn SET CTop = 3585, CSize = 3000 WHERE Tab_LinkID = 83 AND Col_ID = 7;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'CFRRegsID' WHERE Tab_LinkID = 114 AND Col_ID = 1;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 114 AND Col_ID = 7;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'CFRRegsDetailID' WHERE Tab_LinkID = 113 AND Col_ID = 1;
UPDATE RefColumn SET SeqName = 'SeqNumbers', SeqFieldName = 'ADRRegsID' WHERE Tab_LinkID = 132 AND Col_ID = 1;
UPDATE RefColumn SET CTop = 1185, CSize = 3000 WHERE Tab_LinkID = 132 AND Col_ID = 3;

INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES
  (16, 1, 'Radioactive ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (16, 2, 'Nuclide', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (16, 3, 'Element', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (17, 1, 'Unit', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (17, 2, 'Factor', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (17, 3, 'Regulated Units', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (18, 1, 'UN Number', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (18, 2, 'Packing Method', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (19, 1, 'Organic Pack ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (19, 2, 'Packing Type', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (19, 3, 'Description', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (20, 1, 'Organic ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (20, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (20, 3, 'Material', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (27, 1, 'Packing Method', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (27, 2, 'Packing', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (27, 3, 'Inner Receptacle', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (37, 1, 'Packing Instruction', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (37, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (37, 3, 'Outer Packagings', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (38, 1, 'Operator Variation', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (38, 2, 'Variations', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (39, 1, 'State Variation', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (39, 2, 'Variations', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (50, 1, 'Shipment', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (50, 2, 'Ship Date', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (50, 3, 'Customer Name', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (52, 1, 'Certification ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (52, 2, 'Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (52, 3, 'Regulation', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (73, 1, 'UN Number', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (73, 2, 'Proper Shipping Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (73, 3, 'ERG Number', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (83, 1, 'IMO Regs ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (83, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (83, 3, 'Metal Limit', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (83, 8, 'Packing Instruction', '', 1500, 'N', 4, 'Y', 'Y', 0),
  (88, 1, 'RQ ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (88, 2, 'Technical Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (88, 3, 'RQ Value', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (101, 1, 'Country', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (107, 3, 'Regulation', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (107, 4, 'Code', 'A', 1500, 'N', 2, 'Y', 'Y', 0),
  (107, 1, 'Inner', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (107, 2, 'Outer', '', 1500, 'N', 4, 'Y', 'Y', 0),
  (114, 1, 'CFR Regs ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (114, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (114, 3, 'Metal Limit', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (113, 1, 'Detail ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (113, 2, 'CFR Regs ID', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (113, 3, 'PG I', '', 1500, 'N', 3, 'Y', 'Y', 0),
  (132, 1, 'ADR Regs ID', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (132, 2, 'UN Number', '', 1500, 'N', 2, 'Y', 'Y', 0);

-- The regulation's copies of a screen: Hazardous Materials for IATA (34), IMO (74) and TDG (126) as 15; the shipment
-- lists for IATA (35), IMO (77), TDG (120) and the recent shipments (134) as 28; the templates for IATA (36), IMO (79)
-- and TDG (121) as 22; the Users screen of the SELVAVIK flag (63) as 4.
INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, DefWhereClause, Default2Search, HideAdd) VALUES
  (34, 'Hazmat', 'Hazardous Materials (IATA)', 'Hazmat.RegType = 2', 'N', NULL),
  (74, 'Hazmat', 'Hazardous Materials (IMO)', 'Hazmat.RegType = 3', 'N', NULL),
  (126, 'Hazmat', 'Hazardous Materials (TDG)', 'Hazmat.RegType = 4', 'N', NULL),
  (35, 'Shipments', 'Shipments (IATA)', 'Shipments.Template = 0 AND Shipments.RegType = 2', 'N', NULL),
  (77, 'Shipments', 'Shipments (IMO)', 'Shipments.Template = 0 AND Shipments.RegType = 3', 'N', NULL),
  (120, 'Shipments', 'Shipments (TDG)', 'Shipments.Template = 0 AND Shipments.RegType = 4', 'N', NULL),
  (134, 'Shipments', 'Recover Shipments', 'Shipments.Template = 0', 'N', 'Y'),
  (36, 'Shipments', 'Templates (IATA)', 'Shipments.Template <> 0 AND Shipments.RegType = 2', 'N', NULL),
  (79, 'Shipments', 'Templates (IMO)', 'Shipments.Template <> 0 AND Shipments.RegType = 3', 'N', NULL),
  (121, 'Shipments', 'Templates (TDG)', 'Shipments.Template <> 0 AND Shipments.RegType = 4', 'N', NULL),
  (63, 'SecUsers', 'Employees', NULL, 'N', NULL);
INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID)
  SELECT c.n, DBType, SysRowIDType, SysRowID FROM RefDBSpecific,
    (SELECT 34 n, 15 f UNION SELECT 74, 15 UNION SELECT 126, 15 UNION SELECT 35, 28 UNION SELECT 77, 28 UNION SELECT 120, 28
     UNION SELECT 134, 28 UNION SELECT 36, 22 UNION SELECT 79, 22 UNION SELECT 121, 22 UNION SELECT 63, 4) c WHERE Tab_LinkID = c.f;
INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription)
  SELECT c.n, TabID, TabNumber, TabDescription FROM RefTab,
    (SELECT 34 n, 15 f UNION SELECT 74, 15 UNION SELECT 126, 15 UNION SELECT 35, 28 UNION SELECT 77, 28 UNION SELECT 120, 28
     UNION SELECT 134, 28 UNION SELECT 36, 22 UNION SELECT 79, 22 UNION SELECT 121, 22 UNION SELECT 63, 4) c WHERE Tab_LinkID = c.f;
INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CDefVal, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText, CTop, CSize, SeqName, SeqFieldName)
  SELECT c.n, Col_ID, SLabel, CName, Description, CType, CReq, CDefVal, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText, CTop, CSize, SeqName, SeqFieldName FROM RefColumn,
    (SELECT 34 n, 15 f UNION SELECT 74, 15 UNION SELECT 126, 15 UNION SELECT 35, 28 UNION SELECT 77, 28 UNION SELECT 120, 28
     UNION SELECT 134, 28 UNION SELECT 36, 22 UNION SELECT 79, 22 UNION SELECT 121, 22 UNION SELECT 63, 4) c WHERE Tab_LinkID = c.f;
UPDATE RefColumn SET CDefVal = CASE Tab_LinkID WHEN 34 THEN '2' WHEN 74 THEN '3' ELSE '4' END WHERE Tab_LinkID IN (34, 74, 126) AND CName = 'REGTYPE';
INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID)
  SELECT c.n, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID FROM RefGrid,
    (SELECT 34 n, 15 f UNION SELECT 74, 15 UNION SELECT 126, 15 UNION SELECT 35, 28 UNION SELECT 77, 28 UNION SELECT 120, 28
     UNION SELECT 134, 28 UNION SELECT 36, 22 UNION SELECT 79, 22 UNION SELECT 121, 22 UNION SELECT 63, 4) c WHERE Tab_LinkID = c.f;
INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Col2Sort, Combo_Ref, CSize)
  SELECT c.n, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Col2Sort, Combo_Ref, CSize FROM RefCombo,
    (SELECT 35 n, 28 f UNION SELECT 77, 28 UNION SELECT 120, 28 UNION SELECT 134, 28 UNION SELECT 36, 22 UNION SELECT 79, 22
     UNION SELECT 121, 22) c WHERE Tab_LinkID = c.f;
UPDATE RefColumn SET CDefVal = '1' WHERE Tab_LinkID IN (19, 20, 73) AND CName = 'REGTYPE';

-- Jobs of the reference screen that a RefParent or RefGrids row turns on, each on one screen: Replace/Merge of the
-- customer ID and Import on Customers; add-on-the-fly of a department typed on Report Defaults that is not on the
-- Departments list; the tree of the departments by company on that lookup; the details (113) of a CFR packaging
-- instruction as a child grid on its Details tab, linked by CFRRegsID (ResizeField lays out its Add, Copy, Open,
-- Delete and Print buttons in a row below it).
UPDATE RefParent SET ReplaceMerge = 2, ShowImport = 'Y' WHERE Tab_LinkID = 5;
UPDATE RefParent SET AddOnFly = 'Y' WHERE Tab_LinkID = 60;
UPDATE RefCombo SET BranchCol = 'Y' WHERE Tab_LinkID = 72 AND Col_ID = 3 AND Combo_Col_ID = 5;
INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES (114, 2, 2, 'Details');
INSERT INTO RefGrids (Tab_LinkID, Grid_ID, Grid_Name, Child_Tab_LinkID, GridTop, GridLeft, GridHeight, GridWidth, GridTab, ResizeField) VALUES
  (114, 1, 'Details', 113, 225, 225, 2500, 6000, 2, 'Y');
INSERT INTO RefGridsFields (Tab_LinkID, Grid_ID, Child_Col_ID, CSize, SLabel, Sort, Link, Column_Ref) VALUES
  (114, 1, 1, 1000, 'Detail ID', 'A', 'N', 1),
  (114, 1, 3, 1000, 'PG I', '', 'N', 2),
  (114, 1, 4, 1000, 'PG II', '', 'N', 3),
  (114, 1, 5, 1000, 'PG III', '', 'N', 4),
  (114, 1, 6, 1500, 'Metal Limit', '', 'N', 5);
INSERT INTO RefGridsLink (Tab_LinkID, Grid_ID, Col_ID, Child_Col_ID) VALUES (114, 1, 1, 2);
