-- 007_HazShipment (shipment, its papers, its certification and the material rules): the columns its
-- classes read and write that the schema lacks, and the texts of the error codes the material rules report.
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Auth VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Carrier VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS CarrierPer VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS COD INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS CODAmt DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS CODFee DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Collect INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS ExpDate DATETIME NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS FreightCollect INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Handling VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS MSDSFileName VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS PackageService INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS PaymentNum VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS PerValue DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Portuguese INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Prepaid INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS ReferenceNum VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS RemitCOD VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Route VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS ShipperPer VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Tendered INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS TotalCharge DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS TotalValue DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS UPSNum VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS VALVIDORShipment INT NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS ValuePer DOUBLE NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Vehicle VARCHAR(100) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi2 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi5 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi10 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi11 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi12 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi13 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi15 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi16 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi17 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi18 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi19 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi201 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi202 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi203 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi211 VARCHAR(255) NULL;
ALTER TABLE Shipments ADD COLUMN IF NOT EXISTS Multi212 VARCHAR(255) NULL;
-- Customer IDs and order numbers are text where the code reads and writes them.
ALTER TABLE Shipments MODIFY CustomerID VARCHAR(100) NULL;
ALTER TABLE Shipments MODIFY CompanyOrder VARCHAR(100) NULL;
ALTER TABLE Modes ADD COLUMN IF NOT EXISTS ModeDesc VARCHAR(100) NULL;
ALTER TABLE Certification ADD COLUMN IF NOT EXISTS ReportName VARCHAR(100) NULL;
ALTER TABLE Company ADD COLUMN IF NOT EXISTS LTDQTY INT NULL;
ALTER TABLE Departments ADD COLUMN IF NOT EXISTS Country VARCHAR(255) NULL;
ALTER TABLE Departments ADD COLUMN IF NOT EXISTS State VARCHAR(255) NULL;
-- The sender's address that UpdateShipFromInformation copies onto each shipment.
ALTER TABLE Company ADD COLUMN IF NOT EXISTS Address2 VARCHAR(255) NULL, ADD COLUMN IF NOT EXISTS Phone VARCHAR(255) NULL;
ALTER TABLE Departments ADD COLUMN IF NOT EXISTS Address VARCHAR(255) NULL, ADD COLUMN IF NOT EXISTS Address2 VARCHAR(255) NULL,
  ADD COLUMN IF NOT EXISTS City VARCHAR(255) NULL, ADD COLUMN IF NOT EXISTS Zip VARCHAR(255) NULL, ADD COLUMN IF NOT EXISTS Phone VARCHAR(255) NULL;
-- Company settings the end of day and the paper choice read as numbers and flags.
ALTER TABLE Company MODIFY EODEnd2 INT NULL, MODIFY UPSLaserForm INT NULL, MODIFY UseFedExForm INT NULL, MODIFY UseFedExLarge INT NULL;
ALTER TABLE Departments ADD COLUMN IF NOT EXISTS EODEnd2 INT NULL;
-- ShipChemical and ShipPackage columns that LoadChemical and LoadPackage read as numbers or flags.
ALTER TABLE ShipChemical MODIFY CapacitorWattHours DOUBLE NULL, MODIFY Charges DOUBLE NULL, MODIFY FlashPoint DOUBLE NULL, MODIFY Multiplier DOUBLE NULL, MODIFY QFactor DOUBLE NULL, MODIFY RadioPhysicalAmount DOUBLE NULL, MODIFY Rate DOUBLE NULL, MODIFY RQValue DOUBLE NULL, MODIFY SRL DOUBLE NULL, MODIFY TotalVolume DOUBLE NULL, MODIFY TotalHazmat DOUBLE NULL, MODIFY Transport DOUBLE NULL, MODIFY Volume DOUBLE NULL, MODIFY LithiumContentCell DOUBLE NULL, MODIFY LithiumContentBattery DOUBLE NULL, MODIFY OrganicType INT NULL, MODIFY HazardousWaste INT NULL, MODIFY HazardousSubstance INT NULL, MODIFY InhalationToxicity INT NULL, MODIFY NOS INT NULL, MODIFY RadioCSI INT NULL, MODIFY RadioType INT NULL, MODIFY RiskGroup4 INT NULL, MODIFY SubRiskRadio1 INT NULL, MODIFY SubRiskRadio2 INT NULL, MODIFY LithiumType INT NULL, MODIFY LithiumPosition INT NULL, MODIFY LithiumCells INT NULL, MODIFY LithiumBatteries INT NULL, MODIFY LithiumWaste INT NULL;
ALTER TABLE ShipPackage MODIFY QFactor DOUBLE NULL;
INSERT INTO HazShipper_Import_Errors_Table (ErrorCode, ErrorDescription) VALUES
  (301, 'Kits of type B or C may not be shipped as Limited Quantity by air!'),
  (302, 'Kits of type B or C may not be shipped as Excepted Quantity!'),
  (303, 'You are over the Maximum authorized Division 5.2 net quantity of 30ml for each inner packaging'),
  (304, 'You are over the Maximum authorized Division 5.2 net quantity of 100g for each inner packaging'),
  (305, 'You are over the Maximum authorized Division 5.2 net quantity of 125ml for each inner packaging'),
  (306, 'You are over the Maximum authorized Division 5.2 net quantity of 25ml for each inner packaging'),
  (307, 'You are over the Maximum authorized Division 5.2 net quantity of 250g for each inner packaging'),
  (308, 'You are over the Maximum authorized Division 5.2 net quantity of 100g for each inner packaging'),
  (309, 'You are over the Maximum authorized Division 5.2 liquid quantity of 30ml per package on board!'),
  (310, 'You are over the Maximum authorized Division 5.2 solid quantity of 100g per package on board!'),
  (311, 'You are over the Maximum authorized Division 5.2 quantity of 250 per package on board!'),
  (312, 'You are over the Maximum authorized quantity of the base material or activator (ADR)!'),
  (313, 'You are over the Maximum authorized quantity of the base material or activator (IMDG)!'),
  (314, 'You are over the Maximum authorized quantity of the base material or activator for this inner packaging!'),
  (315, 'A technical name is required for this N.O.S. material!'),
  (316, 'An RQ material may not be shipped by FedEx Ground!'),
  (317, 'Please select the organic peroxide or self-reactive entry for this material!'),
  (318, 'Please select the packing instructions (inner and outer packaging) for this material!'),
  (319, 'The 173.170/173.171 materials on this load are over the 45.4 limit!'),
  (320, 'Too many detonators for the explosives of packing method US1 in this package or load!'),
  (321, 'Please enter the number of lithium cells or batteries!'),
  (322, 'Please enter the lithium content of the cells or batteries!'),
  (323, 'Damaged or defective lithium batteries are forbidden by air!');
