-- 009 SaveImport2Table (and the import that reads its rows) takes LineNumber as the identity of each staged
-- line and groups the lines of one shipment under ImportNum: LineNumber is the auto-increment key, ImportNum a
-- plain column.
ALTER TABLE HazShipper_Import MODIFY ImportNum INT NULL, DROP PRIMARY KEY, MODIFY LineNumber INT NOT NULL AUTO_INCREMENT PRIMARY KEY;
-- clsChemical.InnerPackaging_RowID reads InnerPackaging.LimitType into the number InnerColumn, so a blank reads as 0.
ALTER TABLE InnerPackaging MODIFY LimitType INT NULL;
-- The unit a material line is given in (clsChemical.UnitsAbbr looks it up here): litres, for the materials shipped in L.
INSERT INTO Units (Abbreviation, Units, ToUnit) SELECT 'L', 'Liters', 'L' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Units WHERE Abbreviation = 'L' AND ToUnit = 'L');
