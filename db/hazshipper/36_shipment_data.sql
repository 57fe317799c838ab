-- Company data for a shipment of each regulation (RegType 1 49-CFR, 2 IATA, 3 IMO, 4 TDG): the same modes as the
-- HAZMAT database (db/hazmat/35_shipment_data.sql; the code reads Modes through both connections), the company's
-- default mode of each regulation, inner and outer packaging of each regulation (the 3D packing report draws the
-- outer packaging's FormType: BOX, DRUM or CYLINDER), a customer in Canada, and one shipment of each regulation
-- with a package and a material, so that View All Shipments, Search and the material, overpack and
-- certification screens have a row to show.

INSERT INTO Modes (RegType, ModeId, ModeNum, ModeDesc, Notes, NOLTDQTY, NOEXCEPTEDQTY, NOHAZARDOUSWASTE, NORADIOACTIVE) VALUES
  (1, 2, 2, 'Passenger Aircraft', 'Passenger Aircraft', 0, 0, 0, 0),
  (1, 3, 3, 'Cargo Aircraft Only', 'Cargo Aircraft Only', 0, 0, 0, 0),
  (1, 4, 4, 'Rail', 'Rail', 0, 0, 0, 0),
  (1, 6, 6, 'UPS Ground', 'UPS Ground', 0, 0, 0, 0),
  (1, 10, 8, 'FedEx Ground', 'FedEx Ground', 0, 0, 0, 0),
  (1, 12, 2, 'FedEx Air', 'FedEx Air', 0, 0, 0, 0),
  (2, 201, 2, 'Passenger and Cargo Aircraft', 'Passenger and Cargo Aircraft', 0, 0, 0, 0),
  (2, 202, 3, 'Cargo Aircraft Only', 'Cargo Aircraft Only', 0, 0, 0, 0),
  (2, 7, 7, 'UPS Air', 'UPS Air', 0, 0, 0, 0),
  (2, 12, 2, 'FedEx Air', 'FedEx Air', 0, 0, 0, 0),
  (2, 207, 2, 'DHL Air', 'DHL Air', 0, 0, 0, 0),
  (3, 302, 9, 'Vessel', 'Vessel', 0, 0, 0, 0),
  (4, 401, 5, 'Road', 'Road', 0, 0, 0, 0),
  (4, 402, 4, 'Rail', 'Rail', 0, 0, 0, 0);

-- The texts of the errors the shipment rules report (GetErrorDesc reads them by code; the code's comments give them).
INSERT INTO HazShipper_Import_Errors_Table (ErrorCode, ErrorDescription) VALUES
  (1, 'You haven''t selected a hazardous material for this package!'),
  (2, 'FORBIDDEN can not be shipped at anytime!'),
  (3, 'You have not specified a UN number for this material!'),
  (4, 'This material is FORBIDDEN for UPS AIR Shipment!'),
  (5, 'This material is FORBIDDEN for UPS Ground Shipment!'),
  (6, 'This material is FORBIDDEN for this shipment method!'),
  (24, 'You have not specified the number of inner receptacles in that package!'),
  (25, 'The quantity in each inner receptacle may not be negative!'),
  (26, 'You have not specified the package type that is in that container!'),
  (27, 'You have not specified the unit of measure for the material in that container!'),
  (28, 'You have not specified an amount of that container in that overpack!'),
  (29, 'You have not specified an available package type on the chemical or overpack package you''ve chosen!'),
  (30, 'You have not specified a weight for that overpack!'),
  (31, 'You do not have a weight associated with that material in that package!'),
  (32, 'FedEx Ground will not accept this material for shipment by Ground.'),
  (167, 'The Reference ID is required!'),
  (70, 'Only 3 materials per package allowed!'),
  (75, 'Instructions on Packing/IBC/Tank/LTD QTY are required when shipping by sea!'),
  (80, 'Hazardous Waste is not allowed for passenger aircraft by FedEx!'),
  (85, 'You have selected a shipping method that FORBIDS lithium batteries to be shipped via this method!'),
  (101, 'You have selected a shipping method that FORBIDS all materials other than lithium batteries!'),
  (133, 'You have specified more material than the total item(s) within this package and overpack specified!'),
  (142, 'Materials labeled Recurring or Miscellaneous Dangerous Goods or containing A2 Special Provision not valid with FedEx Express. Change to Ground or another carrier.'),
  (152, 'Wastes shall not be shipped by this method. Call [FX-05].'),
  (158, 'Explosives require a weight!'),
  (187, 'Can ONLY be shipped via UPS!'),
  (199, 'Materials labeled Lithium Batteries, Poison inhalation Hazard or other Dangerous goods are not accepted at a FedEx tradeshow!');

UPDATE Company SET DefaultModeIATA = 201, DefaultModeIMO = 302, DefaultModeTDG = 401 WHERE CompanyID = '1';

UPDATE OuterPackaging SET FormType = 'BOX', OuterPapers = Description WHERE CompanyID = '1' AND OuterPackID = 1;
UPDATE OuterPackaging SET FormType = 'DRUM', OuterPapers = Description WHERE CompanyID = '1' AND OuterPackID = 2;
INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, Description, OuterPapers, RegType, CFRCode, UNSpecBox, weight, FormType) VALUES
  ('1', 3, 'DOT-3AA', 'Steel cylinder', 'Steel cylinder', 1, 'DOT-3AA', 1, 60, 'CYLINDER'),
  ('1', 11, '4G', 'Fibreboard box', 'Fibreboard box', 2, '4G', 1, 0.5, 'BOX'),
  ('1', 12, '1A1', 'Steel drum, non-removable head', 'Steel drum, non-removable head', 2, '1A1', 1, 10, 'DRUM'),
  ('1', 21, '4G', 'Fibreboard box', 'Fibreboard box', 3, '4G', 1, 0.5, 'BOX'),
  ('1', 22, '1A1', 'Steel drum, non-removable head', 'Steel drum, non-removable head', 3, '1A1', 1, 10, 'DRUM'),
  ('1', 31, '4G', 'Fibreboard box', 'Fibreboard box', 4, '4G', 1, 0.5, 'BOX'),
  ('1', 32, '1A1', 'Steel drum, non-removable head', 'Steel drum, non-removable head', 4, '1A1', 1, 10, 'DRUM');
INSERT INTO InnerPackaging (CompanyID, InnerPackID, InnerPack, InnerPackaging, RegType, ListOrder, Inactive) VALUES
  ('1', 'IP1', 'Glass', 'Glass bottle', 2, 1, 0), ('1', 'IP2', 'Plastic', 'Plastic bottle', 2, 2, 0),
  ('1', 'GL', 'Glass', 'Glass bottle', 3, 1, 0), ('1', 'PL', 'Plastic', 'Plastic bottle', 3, 2, 0),
  ('1', 'GL', 'Glass', 'Glass bottle', 4, 1, 0), ('1', 'PL', 'Plastic', 'Plastic bottle', 4, 2, 0);
-- The IMO and TDG inner limits (CheckQuantityIMO/TDG) take the packing instruction's column by LimitType: 1 glass, 2 plastics.
UPDATE InnerPackaging SET LimitType = IF(InnerPackID = 'GL', 1, 2) WHERE CompanyID = '1' AND RegType IN (3, 4);

-- The regulation's title that the wizard pages show after their title (GetRegTitle).
INSERT INTO RegulationType (RegType, RegDescript) VALUES (1, '49-CFR'), (2, 'IATA'), (3, 'IMDG'), (4, 'TDG');
INSERT INTO Countries (CompanyID, Country) VALUES ('1', 'CANADA');
INSERT INTO Customers (CompanyID, CustomerID, FirstName, LastName, OrganizationName, Address, City, State, PostalCode, Country, Inactive)
  VALUES ('1', '2', 'Receiving', 'Dock', 'Maple Labs', '2 King Street', 'Toronto', 'ON', 'M5H 1A1', 'CANADA', 0);

-- One shipment of each regulation (ShipmentID 11-14): one package, one material of 1 L in a glass bottle; shipment
-- 11 also has an overpack. The seeded template "Acetone by ground" (ShipmentID 1, 20_seed.sql) holds the same package
-- and material as 11, without the overpack, as Save Template copies them.
INSERT INTO Shipments (ShipmentID, CompanyID, Template, TemplateName, RegType, ModeID, CustomerID, CustName, Department, ShipDate,
                       Posted, CertPrinted, CertID, HoldShipment, CancelShipment, Log2Manifest, ValidShip) VALUES
  (11, '1', 0, '', 1, 5, '1', 'Receiving Dock', 'SHIPPING', CURDATE(), 0, 0, 0, 0, 0, 0, 1),
  (12, '1', 0, '', 2, 201, '1', 'Receiving Dock', 'SHIPPING', CURDATE(), 0, 0, 0, 0, 0, 0, 1),
  (13, '1', 0, '', 3, 302, '2', 'Maple Labs', 'SHIPPING', CURDATE(), 0, 0, 0, 0, 0, 0, 1),
  (14, '1', 0, '', 4, 401, '2', 'Maple Labs', 'SHIPPING', CURDATE(), 0, 0, 0, 0, 0, 0, 1);
INSERT INTO ShipOverPack (OverPackID, CompanyID, ShipmentID, RegType, OuterPackID, NumOverPacks, OverPackMarkings, CargoShipment)
  VALUES (1, '1', 11, 1, 1, 1, 'OVERPACK', 0);
INSERT INTO ShipPackage (PackageID, CompanyID, ShipmentID, RegType, OuterPackID, OuterQty, Weight, WeightType, OverPackID, OverPacked,
                         Label1, Class1, NumOverPacks) VALUES
  (1, '1', 1, 1, 1, 1, 3, 'lbs', 0, 0, 3, '3', 0),
  (11, '1', 11, 1, 1, 1, 3, 'lbs', 1, 1, 3, '3', 1),
  (12, '1', 12, 2, 11, 1, 3, 'lbs', 0, 0, 3, '3', 0),
  (13, '1', 13, 3, 21, 1, 3, 'lbs', 0, 0, 3, '3', 0),
  (14, '1', 14, 4, 31, 1, 3, 'lbs', 0, 0, 3, '3', 0);
INSERT INTO ShipChemical (ChemicalID, CompanyID, ShipmentID, PackageID, RegType, HazmatID, UNNum, ShippingName, Class, ClassDOT, PkGroup,
                          Labels, InnerPackaging_RowID, InnerPackID, InnerQty, Qty, UnitsAbbr, Weight, ShipNonBulk, TotalVolume,
                          AddBasic, TechnicalName, RQ, ExplosiveID, HZones, LTDQTY, HazardZone, ExtendedDesc, RadioLabelType, IMOInstruction,
                          ValidChemical, Multiplier) VALUES
  (1, '1', 1, 1, 1, 1, 'UN1090', 'UN1090, Acetone, 3, PG II', '3', '3', 'II', '3',
   (SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = 1 AND InnerPackID = '1'), '1', 1, 1, 'L', 2, 1, 1, '', '', '', '', '', '', '', '', '', '', 1, 1),
  (11, '1', 11, 11, 1, 1, 'UN1090', 'UN1090, Acetone, 3, PG II', '3', '3', 'II', '3',
   (SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = 1 AND InnerPackID = '1'), '1', 1, 1, 'L', 2, 1, 1, '', '', '', '', '', '', '', '', '', '', 1, 1),
  (12, '1', 12, 12, 2, 101, 'UN1090', 'UN1090, Acetone, 3, PG II', '3', '3', 'II', '3',
   (SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = 2 AND InnerPackID = 'IP1'), 'IP1', 1, 1, 'L', 2, 1, 1, '', '', '', '', '', '', '', '', '', '', 1, 1),
  (13, '1', 13, 13, 3, 201, 'UN1090', 'UN1090, Acetone, 3, PG II', '3', '3', 'II', '3',
   (SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = 3 AND InnerPackID = 'GL'), 'GL', 1, 1, 'L', 2, 1, 1, '', '', '', '', '', '', '', '', '', 'P001', 1, 1),
  (14, '1', 14, 14, 4, 301, 'UN1090', 'UN1090, Acetone, 3, PG II', '3', '3', 'II', '3',
   (SELECT RowID FROM InnerPackaging WHERE CompanyID = '1' AND RegType = 4 AND InnerPackID = 'GL'), 'GL', 1, 1, 'L', 2, 1, 1, '', '', '', '', '', '', '', '', '', 'P001', 1, 1);

-- Shipments 11-14 as a save through the program leaves them (the wizard's SaveShipment, SavePackage, SaveChemical):
-- the customer's and the sender's names and addresses, and the texts and flags the papers print and compare.
UPDATE Customers SET OrganizationName = 'Keystone Supply' WHERE CompanyID = '1' AND CustomerID = '1';
UPDATE Shipments s INNER JOIN Customers cu ON cu.CompanyID = s.CompanyID AND cu.CustomerID = s.CustomerID
  INNER JOIN Company c ON c.CompanyID = s.CompanyID
  INNER JOIN Departments d ON d.CompanyID = s.CompanyID AND d.Department = s.Department
  SET s.CustName = cu.OrganizationName, s.CompanyName = c.Name, s.CompanyAdd1 = c.Address, s.CompanyAdd2 = c.Address2,
      s.CompanyCity = c.City, s.CompanyState = c.State, s.CompanyZip = c.Zip, s.CompanyCountry = c.Country, s.CompanyPhone = c.Phone,
      s.DeptName = d.Name, s.DeptAdd1 = d.Address, s.DeptAdd2 = d.Address2, s.DeptCity = d.City, s.DeptState = d.State,
      s.DeptZip = d.Zip, s.DeptCountry = d.Country, s.DeptPhone = d.Phone,
      s.EmployeeID = 'SHIPPER', s.EODNumber = '', s.UserField = '', s.InvalidShipReason = '', s.EmergencyNum = '', s.WayBill = '',
      s.Handling = '', s.CompanyOrder = '', s.Carrier = '', s.ReferenceNum = '', s.AirPortArr = '', s.AirPortDep = '', s.Auth = '',
      s.UPSNum = '', s.ImportNum = 0, s.PalletWeight = 0, s.Tendered = 0, s.COD = 0, s.CODAmt = 0, s.CODFee = 0, s.Prepaid = 0,
      s.Collect = 0, s.FreightCollect = 0, s.TotalCharge = 0, s.TotalValue = 0, s.PerValue = 0, s.ValuePer = 0, s.PackageService = 0,
      s.Portuguese = 0, s.VALVIDORShipment = 0
  WHERE s.ShipmentID BETWEEN 11 AND 14;
UPDATE ShipPackage p INNER JOIN OuterPackaging o ON o.OuterPackID = p.OuterPackID
  SET p.Boxtype = o.Description, p.OverPackType = CONCAT('All packed in One ', o.Description), p.GrossWeight = 1.361, p.ShowGrossWeight = 0,
      p.NumOverPacks = 1, p.OverPackedID = 0, p.Expected = 0, p.Ship1732 = 0, p.Ship17313 = 0, p.QRequired = 0, p.NetWeight = 0,
      p.Label2 = 0, p.Label3 = 0, p.Label4 = 0, p.Label5 = 0, p.Label6 = 0, p.Label7 = 0, p.Label8 = 0, p.Label9 = 0,
      p.Class2 = '', p.Class3 = '', p.Class4 = '', p.Class5 = '', p.Class6 = '', p.Class7 = '', p.Class8 = '', p.Class9 = '',
      p.RadioLabelType1 = '', p.RadioLabelType2 = '', p.RadioLabelType3 = '', p.RadioLabelType4 = '', p.RadioLabelType5 = ''
  WHERE p.ShipmentID IN (1, 11, 12, 13, 14);
UPDATE ShipChemical c INNER JOIN ShipPackage p ON p.PackageID = c.PackageID
  SET c.OuterPackID = p.OuterPackID, c.Material = 'Acetone', c.DOTName = 'Acetone', c.UPSName = 'Acetone', c.QtyAndUnits = '1 L',
      c.RegUnits = 'L', c.NoShippingPapers = 0, c.AirCargo = '', c.NonBulk = '', c.Exceptions = '', c.Subsidiary1 = '', c.Subsidiary2 = '',
      c.ShowSpecBox = 1, c.ShowUN = 1, c.Plackard1 = 1, c.LithiumType = 1, c.ShipBulk = 0, c.ShipExc = 0, c.ShipMarine = 0, c.NoRQ = 0,
      c.RQValue = 0, c.HazardousWaste = 0, c.HazardousSubstance = 0, c.IMOLTDQTY = 0, c.UseGrossWeight = 0, c.RadioType = 0,
      c.RadioActiveID = 0, c.SubRisk = 0, c.NOS = 0, c.FlashPoint = 0, c.Auth = '', c.UPSDesc = '', c.RadioDesc = '', c.RadioPack = '',
      c.RadioTypeDesc = ''
  WHERE c.ShipmentID IN (1, 11, 12, 13, 14);
UPDATE ShipChemical SET TemplateName = 'Acetone by ground' WHERE ShipmentID = 1;
-- The IATA shipment goes as Passenger non-bulk: its material's packing instructions, as the wizard's package step saves them.
UPDATE ShipChemical SET AirCargo = '364', NonBulk = '353', Exceptions = 'Y341' WHERE ShipmentID = 12;
