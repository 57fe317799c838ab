-- 008_HazShipper (the program's start): the columns its login and main window read that the schema lacks.
-- mdiMain.CheckERR reads the emergency response registrant of the company.
ALTER TABLE Company ADD COLUMN IF NOT EXISTS FedExShipperName VARCHAR(255) NULL;
-- ProjectMain.DisplayDepartments compares SecUsers.AllDepartments (a yes/no flag) with 0.
ALTER TABLE SecUsers MODIFY COLUMN AllDepartments INT NULL;
-- The seeded company names its emergency response registrant, which mdiMain.CheckERR asks for after each login.
UPDATE Company SET FedExShipperName = 'Your Company Name' WHERE CompanyID = '1' AND COALESCE(FedExShipperName, '') = '';
