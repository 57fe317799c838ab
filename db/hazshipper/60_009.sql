-- 009 SaveImport2Table (and the import that reads its rows) takes LineNumber as the identity of each staged
-- line and groups the lines of one shipment under ImportNum: LineNumber is the auto-increment key, ImportNum a
-- plain column.
ALTER TABLE HazShipper_Import MODIFY ImportNum INT NULL, DROP PRIMARY KEY, MODIFY LineNumber INT NOT NULL AUTO_INCREMENT PRIMARY KEY;
-- clsChemical.InnerPackaging_RowID reads InnerPackaging.LimitType into the number InnerColumn, so a blank reads as 0.
ALTER TABLE InnerPackaging MODIFY LimitType INT NULL;
-- The seeded company's UPS shipping-paper book numbers, which a shipment by UPS air (mode 7) needs.
UPDATE Company SET EODStart = 1, EODEnd = 9999, EODNumber = 1 WHERE CompanyID = '1' AND COALESCE(EODEnd, 0) = 0;
