-- The reference screens that the shipment screen, the shipment wizard and the papers open through 007's own frmSW,
-- in the same plainest form as 30_screens.sql (one tab; captioned fields stack down the tab, check boxes and buttons
-- are placed after them by CTop). Each screen holds the fields and buttons its ScreenWizardCode handlers name.
-- 22 and 28 (in 30_screens.sql) get what their handlers read there: the Shipment button (CMDSHIPMENT opens the
-- shipment screen) and, on 22, the key and the valid flags ShipmentValidate writes back.
-- Pickers (frmSW closes on any button and hands the row's key on): 23 a material (Hazmat, HAZMAT data), 51 a
-- shipment (from the shipment screen's Search), 87 a zip code (Zip, HAZMAT data).
-- The material record (Info on the shipment screen): 26 49-CFR, 41 IATA, 75 IMO, 124 TDG, on ShipChemical.
-- 46 the materials a mode forbids (HazmatMode, HAZMAT data), 57 the shipment's overpacks (both keyed by an auto-number,
-- type and property 'A', read back after an add), 61 the additions to the
-- basic description, 69/71 the UPS/FedEx certification selection (Print, and Cancel toggles the shipment's
-- cancel flag), 92 the Airborne form of the papers.

INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, DefWhereClause, Default2Search, HideAdd, ViewOnly) VALUES
  (23, 'Hazmat', 'Select a Material', NULL, 'N', 'Y', 'N'),
  (26, 'ShipChemical', 'Shipment (Chemical)', NULL, 'N', 'Y', 'N'),
  (41, 'ShipChemical', 'Shipment (Chemical) (IATA)', NULL, 'N', 'Y', 'N'),
  (46, 'HazmatMode', 'Forbidden Materials', NULL, 'N', 'N', 'N'),
  (51, 'PrintPaperWork', 'Search Shipments', NULL, 'N', 'Y', 'N'),
  (57, 'ShipOverPack', 'Overpacks', NULL, 'N', 'N', 'N'),
  (61, 'ShipChemical', 'Add to Basic Description', NULL, 'N', 'Y', 'N'),
  (69, 'PrintPaperWork', 'UPS Daily Report Selection', NULL, 'N', 'Y', 'N'),
  (71, 'PrintPaperWork', 'FedEx Daily Report Selection', NULL, 'N', 'Y', 'N'),
  (75, 'ShipChemical', 'Shipment (Chemical) (IMO)', NULL, 'N', 'Y', 'N'),
  (87, 'Zip', 'Select a Zip Code', NULL, 'N', 'Y', 'N'),
  (92, 'Shipments', 'Airborne Form', NULL, 'N', 'Y', 'N'),
  (124, 'ShipChemical', 'Shipment (Chemical) (TDG)', NULL, 'N', 'Y', 'N');

INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES
  (23, -1, 'N', 'HazmatID'),
  (26, -1, 'N', 'ChemicalID'),
  (41, -1, 'N', 'ChemicalID'),
  (46, -1, 'N', 'RowID'),
  (51, -1, 'N', 'ChemicalID'),
  (57, -1, 'N', 'OverPackID'),
  (61, -1, 'N', 'ChemicalID'),
  (69, -1, 'N', 'ChemicalID'),
  (71, -1, 'N', 'ChemicalID'),
  (75, -1, 'N', 'ChemicalID'),
  (87, -1, 'N', 'ZipNum'),
  (92, -1, 'N', 'ShipmentID'),
  (124, -1, 'N', 'ChemicalID');

INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES
  (23, 1, 1, 'General'), (26, 1, 1, 'General'), (41, 1, 1, 'General'), (46, 1, 1, 'General'), (51, 1, 1, 'General'),
  (57, 1, 1, 'General'), (61, 1, 1, 'General'), (69, 1, 1, 'General'), (71, 1, 1, 'General'), (75, 1, 1, 'General'),
  (87, 1, 1, 'General'), (92, 1, 1, 'General'), (124, 1, 1, 'General');

INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText) VALUES
  (22, 9, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 9, NULL),
  (22, 10, 'Valid', 'VALIDSHIP', 'Valid', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 10, NULL),
  (22, 11, 'Invalid Reason', 'INVALIDSHIPREASON', 'Invalid Reason', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 11, NULL),
  (22, 12, 'Shipment', 'CMDSHIPMENT', 'Shipment', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 12, 'Shipment'),
  (28, 8, 'Shipment', 'CMDSHIPMENT', 'Shipment', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 8, 'Shipment'),
  (23, 1, 'Material', 'HAZMATID', 'Material', 'N', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 1, NULL),
  (23, 2, 'UN Number', 'UNNUM', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 2, NULL),
  (23, 3, 'Material', 'MATERIALFULLNAME', 'Material', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 3, NULL),
  (23, 4, 'Class', 'CLASS', 'Class', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 4, NULL),
  (23, 5, 'Packing Group', 'PKGROUP', 'Packing Group', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 5, NULL),
  (23, 6, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'N', 'E', 'N', 6, NULL),
  (23, 7, 'Select', 'CMDSELECT', 'Select', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Select'),
  (46, 1, 'Row', 'ROWID', 'Row', 'A', 'N', 'N', 'N', 'N', 'Y', 'A', 'N', 1, NULL),
  (46, 2, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 2, NULL),
  (46, 3, 'Mode', 'MODEID', 'Mode', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 3, NULL),
  (46, 4, 'Material', 'HAZMATID', 'Material', 'N', 'Y', 'Y', 'N', 'Y', 'Y', 'E', 'N', 4, NULL),
  (51, 1, 'Material', 'CHEMICALID', 'Material', 'N', 'N', 'N', 'N', 'N', 'N', 'E', 'N', 1, NULL),
  (51, 2, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 2, NULL),
  (51, 3, 'Ship Date', 'SHIPDATE', 'Ship Date', 'D', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 3, NULL),
  (51, 4, 'Customer Name', 'CUSTNAME', 'Customer Name', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 4, NULL),
  (51, 5, 'UN Number', 'UNNUM', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 5, NULL),
  (51, 6, 'Shipping Name', 'SHIPPINGNAME', 'Shipping Name', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 6, NULL),
  (51, 7, 'Select', 'CMDSELECT', 'Select', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, 'Select'),
  (57, 1, 'Overpack', 'OVERPACKID', 'Overpack', 'A', 'N', 'N', 'N', 'N', 'Y', 'A', 'N', 1, NULL),
  (57, 2, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 2, NULL),
  (57, 3, 'Regulation', 'REGTYPE', 'Regulation', 'N', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 3, NULL),
  (57, 4, 'Company', 'COMPANYID', 'Company', 'C', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 4, NULL),
  (57, 5, 'Outer Packaging', 'OUTERPACKID', 'Outer Packaging', 'N', 'Y', 'Y', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (57, 6, 'Number of Overpacks', 'NUMOVERPACKS', 'Number of Overpacks', 'N', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, NULL),
  (57, 7, 'Overpack Markings', 'OVERPACKMARKINGS', 'Overpack Markings', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 7, NULL),
  (61, 1, 'Material', 'CHEMICALID', 'Material', 'N', 'N', 'N', 'N', 'N', 'N', 'E', 'N', 1, NULL),
  (61, 2, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'N', 'N', 'E', 'N', 2, NULL),
  (61, 3, 'UN Number', 'UNNUM', 'UN Number', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 3, NULL),
  (61, 4, 'Shipping Name', 'SHIPPINGNAME', 'Shipping Name', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 4, NULL),
  (61, 5, 'Add to Basic Description', 'ADDBASIC', 'Add to Basic Description', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 5, NULL),
  (61, 6, 'Shipment', 'CMDSHIPMENT', 'Shipment', 'U', 'N', 'N', 'N', 'N', 'Y', 'E', 'N', 6, 'Shipment'),
  (87, 1, 'Zip', 'ZIPNUM', 'Zip', 'N', 'N', 'N', 'N', 'N', 'N', 'E', 'N', 1, NULL),
  (87, 2, 'Zip Code', 'ZIPCODE', 'Zip Code', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 2, NULL),
  (87, 3, 'City', 'CITY', 'City', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 3, NULL),
  (87, 4, 'State', 'STATE', 'State', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 4, NULL),
  (87, 5, 'Country', 'COUNTRY', 'Country', 'C', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 5, NULL),
  (87, 6, 'Select', 'CMDSELECT', 'Select', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 6, 'Select'),
  (92, 1, 'Shipment', 'SHIPMENTID', 'Shipment', 'N', 'N', 'N', 'N', 'Y', 'N', 'E', 'N', 1, NULL),
  (92, 2, 'Customer Name', 'CUSTNAME', 'Customer Name', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 2, NULL),
  (92, 3, 'Air Waybill', 'WAYBILL', 'Air Waybill', 'C', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 3, NULL),
  (92, 4, 'Print', 'CMDPRINT', 'Print', 'U', 'N', 'N', 'N', 'Y', 'Y', 'E', 'N', 4, 'Print');

-- The certification selections (69 UPS, 71 FedEx): the shipments of the certification, Print runs it, Cancel
-- toggles the shipment's cancel flag.
INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText)
  SELECT t.Tab_LinkID, c.Col_ID, c.SLabel, c.CName, c.SLabel, c.CType, 'N', 'N', 'N', c.Visible, c.Enabled, 'E', c.CheckType, c.Col_ID, c.LabelText
  FROM (SELECT 69 AS Tab_LinkID UNION SELECT 71) t,
       (SELECT 1 AS Col_ID, 'Material' AS SLabel, 'CHEMICALID' AS CName, 'N' AS CType, 'N' AS Visible, 'N' AS Enabled, 'N' AS CheckType, NULL AS LabelText
        UNION SELECT 2, 'Shipment', 'SHIPMENTID', 'N', 'Y', 'N', 'N', NULL
        UNION SELECT 3, 'Ship Date', 'SHIPDATE', 'D', 'Y', 'N', 'N', NULL
        UNION SELECT 4, 'Customer Name', 'CUSTNAME', 'C', 'Y', 'N', 'N', NULL
        UNION SELECT 5, 'UN Number', 'UNNUM', 'C', 'Y', 'N', 'N', NULL
        UNION SELECT 6, 'Shipping Name', 'SHIPPINGNAME', 'C', 'Y', 'N', 'N', NULL
        UNION SELECT 7, 'Cancelled', 'CANCELSHIPMENT', 'B', 'Y', 'N', 'Y', NULL
        UNION SELECT 8, 'Print', 'CMDPRINT', 'U', 'Y', 'Y', 'N', 'Print'
        UNION SELECT 9, 'Cancel', 'CMDCANCEL', 'U', 'Y', 'Y', 'N', 'Cancel / Un-cancel') c;

-- The material record (26 49-CFR, 41 IATA, 75 IMO, 124 TDG): the fields ChemicalValidate reads and writes back, the
-- inner packaging lookup SetLookups filters, the Explosive and Material buttons.
INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText)
  SELECT t.Tab_LinkID, c.Col_ID, c.SLabel, c.CName, c.SLabel, c.CType, 'N', c.CCombo, 'N', c.Visible, c.Enabled, 'E', 'N', c.Col_ID, c.LabelText
  FROM (SELECT 26 AS Tab_LinkID UNION SELECT 41 UNION SELECT 75 UNION SELECT 124) t,
       (SELECT 1 AS Col_ID, 'Material' AS SLabel, 'CHEMICALID' AS CName, 'N' AS CType, 'N' AS CCombo, 'N' AS Visible, 'N' AS Enabled, NULL AS LabelText
        UNION SELECT 2, 'Shipment', 'SHIPMENTID', 'N', 'N', 'N', 'N', NULL
        UNION SELECT 3, 'Package', 'PACKAGEID', 'N', 'N', 'N', 'N', NULL
        UNION SELECT 4, 'Hazmat ID', 'HAZMATID', 'N', 'N', 'Y', 'N', NULL
        UNION SELECT 5, 'UN Number', 'UNNUM', 'C', 'N', 'Y', 'N', NULL
        UNION SELECT 6, 'Shipping Name', 'SHIPPINGNAME', 'C', 'N', 'Y', 'N', NULL
        UNION SELECT 7, 'Technical Name', 'TECHNICALNAME', 'C', 'N', 'Y', 'Y', NULL
        UNION SELECT 8, 'Quantity', 'QTY', 'N', 'N', 'Y', 'Y', NULL
        UNION SELECT 9, 'Inner Quantity', 'INNERQTY', 'N', 'N', 'Y', 'Y', NULL
        UNION SELECT 10, 'Units', 'UNITSABBR', 'C', 'N', 'Y', 'Y', NULL
        UNION SELECT 11, 'Inner Packaging', 'INNERPACKAGING_ROWID', 'N', 'Y', 'Y', 'Y', NULL
        UNION SELECT 12, 'Explosive ID', 'EXPLOSIVEID', 'C', 'N', 'Y', 'Y', NULL
        UNION SELECT 13, 'RQ', 'RQ', 'C', 'N', 'Y', 'Y', NULL
        UNION SELECT 14, 'Hazard Zones', 'HZONES', 'C', 'N', 'Y', 'Y', NULL
        UNION SELECT 15, 'Total Volume', 'TOTALVOLUME', 'N', 'N', 'Y', 'N', NULL
        UNION SELECT 16, 'Labels', 'LABELS', 'C', 'N', 'Y', 'N', NULL
        UNION SELECT 17, 'Regulation', 'REGTYPE', 'N', 'N', 'N', 'N', NULL
        UNION SELECT 18, 'Explosive', 'CMDEXPLOSIVE', 'U', 'N', 'Y', 'Y', 'Explosive'
        UNION SELECT 19, 'Material...', 'CMDHAZMATID', 'U', 'N', 'Y', 'Y', 'Material...'
        UNION SELECT 20, 'Shipment', 'CMDSHIPMENT', 'U', 'N', 'N', 'Y', 'Shipment') c;

-- Check boxes and buttons are placed after the captioned fields (CTop in twips, 480 a row; on the screens opened as
-- dialogs the fields start a row lower than on those in the main window).
UPDATE RefColumn SET CTop = 3585, CSize = 3000 WHERE Tab_LinkID = 22 AND Col_ID = 12;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID = 28 AND Col_ID = 8;
-- The other regulations' lists (35, 77, 120) and templates (36, 79), copied from 28 and 22 in 30_screens.sql, get the same.
INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText, CTop, CSize)
  SELECT c.n, Col_ID, SLabel, CName, Description, CType, CReq, CCombo, Encrypt, Visible, Enabled, CProp, CheckType, TabIndex, LabelText, CTop, CSize FROM RefColumn,
    (SELECT 35 n, 28 f, 8 k UNION SELECT 77, 28, 8 UNION SELECT 120, 28, 8 UNION SELECT 36, 22, 9 UNION SELECT 79, 22, 9) c WHERE Tab_LinkID = c.f AND Col_ID >= c.k;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID IN (23, 51) AND Col_ID = 7;
UPDATE RefColumn SET CTop = 2625, CSize = 3000 WHERE Tab_LinkID = 87 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 2145, CSize = 3000 WHERE Tab_LinkID = 92 AND Col_ID = 4;
UPDATE RefColumn SET CTop = 2145, CSize = 3000 WHERE Tab_LinkID = 61 AND Col_ID = 6;
UPDATE RefColumn SET CTop = 3105, CSize = 3000 WHERE Tab_LinkID IN (69, 71) AND Col_ID = 7;
UPDATE RefColumn SET CTop = 3585, CSize = 3000 WHERE Tab_LinkID IN (69, 71) AND Col_ID = 8;
UPDATE RefColumn SET CTop = 4065, CSize = 3000 WHERE Tab_LinkID IN (69, 71) AND Col_ID = 9;
UPDATE RefColumn SET CTop = 6945, CSize = 3000 WHERE Tab_LinkID IN (26, 41, 75, 124) AND Col_ID = 18;
UPDATE RefColumn SET CTop = 7425, CSize = 3000 WHERE Tab_LinkID IN (26, 41, 75, 124) AND Col_ID = 19;
UPDATE RefColumn SET CTop = 7905, CSize = 3000 WHERE Tab_LinkID IN (26, 41, 75, 124) AND Col_ID = 20;

INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES
  (23, 2, 'UN Number', 'A', 1200, 'N', 1, 'Y', 'Y', 0),
  (23, 3, 'Material', '', 2500, 'N', 2, 'Y', 'Y', 0),
  (23, 4, 'Class', '', 800, 'N', 3, 'Y', 'Y', 0),
  (23, 5, 'Packing Group', '', 800, 'N', 4, 'Y', 'Y', 0),
  (46, 4, 'Material', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (51, 2, 'Shipment', 'D', 1000, 'N', 1, 'Y', 'Y', 0),
  (51, 4, 'Customer Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (51, 5, 'UN Number', '', 1000, 'N', 3, 'Y', 'Y', 0),
  (51, 6, 'Shipping Name', '', 2000, 'N', 4, 'Y', 'Y', 0),
  (57, 5, 'Outer Packaging', 'A', 1500, 'N', 1, 'Y', 'Y', 0),
  (57, 6, 'Number of Overpacks', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (61, 3, 'UN Number', 'A', 1000, 'N', 1, 'Y', 'Y', 0),
  (61, 4, 'Shipping Name', '', 2000, 'N', 2, 'Y', 'Y', 0),
  (69, 2, 'Shipment', 'A', 1000, 'N', 1, 'Y', 'Y', 0),
  (69, 4, 'Customer Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (69, 5, 'UN Number', '', 1000, 'N', 3, 'Y', 'Y', 0),
  (71, 2, 'Shipment', 'A', 1000, 'N', 1, 'Y', 'Y', 0),
  (71, 4, 'Customer Name', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (71, 5, 'UN Number', '', 1000, 'N', 3, 'Y', 'Y', 0),
  (87, 2, 'Zip Code', 'A', 1000, 'N', 1, 'Y', 'Y', 0),
  (87, 3, 'City', '', 1500, 'N', 2, 'Y', 'Y', 0),
  (87, 4, 'State', '', 800, 'N', 3, 'Y', 'Y', 0),
  (92, 1, 'Shipment', 'A', 1000, 'N', 1, 'Y', 'Y', 0),
  (92, 2, 'Customer Name', '', 1500, 'N', 2, 'Y', 'Y', 0);
INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID)
  SELECT t.Tab_LinkID, g.Col_ID, g.SLabel, g.Sort, g.CSize, 'N', g.Grid_Ref, 'Y', 'Y', 0
  FROM (SELECT 26 AS Tab_LinkID UNION SELECT 41 UNION SELECT 75 UNION SELECT 124) t,
       (SELECT 5 AS Col_ID, 'UN Number' AS SLabel, 'A' AS Sort, 1000 AS CSize, 1 AS Grid_Ref
        UNION SELECT 6, 'Shipping Name', '', 2000, 2
        UNION SELECT 8, 'Quantity', '', 800, 3) g;

-- Lookups: the material record's inner packaging (screen 8's list, bound to its row), the forbidden material (screen
-- 23's list; SetLookups fills its Regulation column), the overpack's outer packaging (screen 9's list; SetLookups
-- fills its Company and Regulation columns).
INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Col2Sort, Combo_Ref, CSize)
  SELECT t.Tab_LinkID, 11, 8, c.Combo_Col_ID, 0, c.Col2Bind, c.Col2Bind, c.Combo_Ref, c.CSize
  FROM (SELECT 26 AS Tab_LinkID UNION SELECT 41 UNION SELECT 75 UNION SELECT 124) t,
       (SELECT 5 AS Combo_Col_ID, 'Y' AS Col2Bind, 1 AS Combo_Ref, 800 AS CSize
        UNION SELECT 1, 'N', 2, 1500
        UNION SELECT 2, 'N', 3, 1500) c;
INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Col2Sort, Combo_Ref, CSize) VALUES
  (46, 4, 23, 1, 0, 'Y', 'Y', 1, 800),
  (46, 4, 23, 2, 0, 'N', 'N', 2, 1000),
  (46, 4, 23, 3, 0, 'N', 'N', 3, 2000),
  (46, 4, 23, 6, 0, 'N', 'N', 4, 800),
  (57, 5, 9, 1, 0, 'Y', 'Y', 1, 800),
  (57, 5, 9, 2, 0, 'N', 'N', 2, 1000),
  (57, 5, 9, 3, 0, 'N', 'N', 3, 2000),
  (57, 5, 9, 5, 0, 'N', 'N', 4, 800),
  (57, 5, 9, 8, 0, 'N', 'N', 5, 800);
