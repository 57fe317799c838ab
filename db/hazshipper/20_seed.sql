-- Seed rows for the company data (DSN HazShipper): the fewest that the start, the login, the main menu and a
-- shipment need. Fields that the code keeps through its own xx_crypt (SecUsers Field1/4/5/6/7/8, SecNodes Field1-5,
-- SecAccess, SecGroupUsers) hold values computed by calling Utility.xx_crypt; the comment beside each says what it
-- holds. No registration or licence key: Registration is blank, so the code's own demo runs.

-- The company (CompanyID 1, as ctlPassword creates it) and one department, both in the USA like the seeded
-- customer, so a 49-CFR shipment from the department is domestic (clsShipment reads the department's Country/State).
-- FedExShipperName names the emergency response registrant, which mdiMain.CheckERR asks for after each login.
-- DefaultMode (the 49-CFR mode a new shipment starts with, frmShipWizMain) is Ground, as the seeded template.
INSERT INTO Company (CompanyID, Name, Address, City, State, Zip, Country, Flags, Registration, FedExShipperName, DefaultMode)
  VALUES ('1', 'Your Company Name', 'Your Company Address', 'Mechanicsburg', 'PA', '17055', 'USA', '', '', 'Your Company Name', 5);
INSERT INTO Departments (CompanyID, Department, Name, Inactive, Address, City, State, Zip, Country)
  VALUES ('1', 'SHIPPING', 'Shipping', 0, 'Your Company Address', 'Mechanicsburg', 'PA', '17055', 'USA');
-- The label layout that a shipment's Print Label prints (ctlHaz_Shipment): 0, the paper label.
UPDATE Company SET LaserLabel = '0' WHERE CompanyID = '1';

-- Users: ADMIN (password ADMIN) and SHIPPER (password SHIPPER, group 1, certified for 49-CFR).
-- Field1 = xx_crypt(user number), Field4 = xx_crypt(user id), Field6 = xx_crypt(password), Field5/7/8 = xx_crypt("Y"|"N").
INSERT INTO SecUsers (UserNbr, CompanyID, Field1, Field2, Field3, Field4, Field5, Field6, Field7, Field8, GroupNbr) VALUES
  (1, '1', '26', 'Administrator', 'Administrator', '4245545055', '66', '4245545055', '66', '66', 0),
  (2, '1', '27', 'Shipping', 'Clerk', '60495057574659', '55', '60495057574659', '55', '55', 1);
UPDATE SecUsers SET FirstName = Field2, LastName = Field3, Department = 'SHIPPING', DateCertified = '2025-01-02', Expiration = '2027-01-02' WHERE UserNbr = 2;
INSERT INTO SeqNumbers (UserNbr) VALUES (2);

-- Group 1 (Shipping) with SHIPPER in it. SecGroups Field1 = xx_crypt("1"), Field2 = xx_crypt(name): the menu and
-- ValidUser join SecAccess.Field2 to SecGroupUsers.Field1 (xx_crypt of the group number, as ctlGroupUsers writes it),
-- and frmSecurityGroups joins SecAccess.Field2 to SecGroups.Field1 and writes its number back there, so the one form
-- that fits both is the crypted number. SecGroupUsers Field1 = xx_crypt("1"), Field2 = xx_crypt("2").
INSERT INTO SecGroups (Field1, Field2) VALUES ('26', '6081828989828780');
INSERT INTO SecGroupUsers (Field1, Field2) VALUES ('26', '27');

-- The main menu (Field5 = xx_crypt("MENU")): Field1 = xx_crypt(node id), Field2 = xx_crypt(parent id),
-- Field3 = xx_crypt(title, as mdiMain.StartEvent handles it), Field4 = xx_crypt(tip); Field6 node order,
-- Field7 table link (0: none), Field8 group line, Field9 unused, Field10 sort order.
INSERT INTO SecNodes (Field1, Field2, Field3, Field4, Field5, Field6, Field7, Field8, Field9, Field10) VALUES
  ('26', '25', '1547828578', '', '54465562', 1, 0, 0, 0, 1), -- &File
  ('2625', '26', '1553888082870974920974094582797978917887930962927891', '53888009828709749209748788938178910994927891', '54465562', 10, 0, 0, 0, 1), -- &Login as a Different User
  ('2626', '26', '4615978293', '5378749578094974992260818289897891', '54465562', 11, 0, 0, 0, 2), -- E&xit
  ('27', '25', '15608182898678879392', '', '54465562', 2, 0, 0, 0, 2), -- &Shipments
  ('2725', '27', '468793789109608182898678879392091729342244475918', '5474847809740987789609293422444759099281828986788793', '54465562', 20, 0, 0, 0, 1), -- Enter Shipments (49-CFR)
  ('2726', '27', '638278960942858509608182898678879392091729342244475918', '478287770974877709888978870929342244475909928182898678879392', '54465562', 21, 0, 0, 0, 2), -- View All Shipments (49-CFR)
  ('2727', '27', '547482879374828709617886898574937892091729342244475918', '6081828986788793099378868985749378920979889109293422444759', '54465562', 22, 0, 0, 0, 3), -- Maintain Templates (49-CFR)
  ('2728', '27', '4687770988790945749809628977749378', '44858892780993817809928182898982878009777498', '54465562', 23, 0, 0, 0, 4), -- End of Day Update
  ('28', '25', '155474828793788774877678', '', '54465562', 3, 0, 0, 0, 3), -- &Maintenance
  ('2825', '28', '449492938886789192', '449492938886789192099888940992818289099388', '54465562', 30, 0, 0, 0, 1), -- Customers
  ('2826', '28', '1544888689748798', '668894910976888689748798', '54465562', 31, 0, 0, 0, 2), -- &Company
  ('2827', '28', '154578897491938678879392', '66889491097778897491938678879392', '54465562', 32, 0, 0, 0, 3), -- &Departments
  ('2828', '28', '607893948909508787789109577476847480828780', '508787789109897476847480828780', '54465562', 33, 0, 0, 0, 4), -- Setup Inner Packaging
  ('2829', '28', '607893948909569493789109577476847480828780', '569493789109897476847480828780', '54465562', 34, 0, 0, 0, 5), -- Setup Outer Packaging
  ('2830', '28', '617876818782767485095574867892', '617876818782767485098774867892', '54465562', 35, 0, 0, 0, 6), -- Technical Names
  ('2831', '28', '4474919182789192', '4474919182789192', '54465562', 36, 0, 0, 0, 7), -- Carriers
  ('2832', '28', '15468689858898787892', '468689858898787892', '54465562', 37, 0, 0, 0, 8), -- &Employees
  ('2833', '28', '15597889889193094578797494859392', '597889889193097778797494859392', '54465562', 38, 0, 0, 0, 9), -- &Report Defaults
  ('2834', '28', '44158894879391827892', '448894879391827892', '54465562', 39, 0, 0, 0, 10), -- C&ountries
  ('29', '25', '15597879789178877678', '', '54465562', 4, 0, 0, 0, 4), -- &Reference
  ('2925', '29', '49749974917788949209547493789182748592091729342244475918', '618178092934224447590981749974917788949209867493789182748592099374758578', '54465562', 40, 0, 0, 0, 1), -- Hazardous Materials (49-CFR)
  ('2926', '29', '537475788592', '49749974917709857475788592', '54465562', 41, 0, 0, 0, 2), -- Labels
  ('2927', '29', '63827896095978809485749382888792091729342244475918', '293422444759099178809485749382888792', '54465562', 42, 0, 0, 0, 3), -- View Regulations (49-CFR)
  ('30', '25', '5978158988919392', '', '54465562', 5, 0, 0, 0, 5), -- Re&ports
  ('3025', '30', '57918287930944949293888678910953829293', '', '54465562', 50, 0, 0, 0, 1), -- Print Customer List
  ('3026', '30', '57918287930946868985889878780953829293', '', '54465562', 51, 0, 0, 0, 2), -- Print Employee List
  ('31', '25', '1549788589', '', '54465562', 6, 0, 0, 0, 6), -- &Help
  ('3125', '31', '154978858909618889827692', '', '54465562', 60, 0, 0, 0, 1); -- &Help Topics

-- Group 1 may use every menu node, not view-only: SecAccess Field1 = node's Field1, Field2 = xx_crypt("1"),
-- Field3 = xx_crypt("N").
INSERT INTO SecAccess (Field1, Field2, Field3) SELECT Field1, '26', '55' FROM SecNodes;

-- The start's one-time steps (ProjectMain.RunCustomCode) are already done on a new database.
INSERT INTO RunOnceSQL (UniqueID, RunDate) VALUES (10000, NOW()), (10001, NOW());

-- Screen settings the reference screens read.
INSERT INTO RefProperties (Flags, RedForRequired) VALUES ('', 'Y');

-- Outer packaging, a customer and a carrier so that a shipment can be made.
INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, Description, RegType, CFRCode, UNSpecBox, weight)
  VALUES ('1', 1, '4G', 'Fibreboard box', 1, '4G', 1, 0.5), ('1', 2, '1A1', 'Steel drum, non-removable head', 1, '1A1', 1, 10);
INSERT INTO InnerPackaging (CompanyID, InnerPackID, InnerPack, InnerPackaging, RegType, ListOrder)
  VALUES ('1', '1', 'Glass', 'Glass bottle', 1, 1), ('1', '2', 'Plastic', 'Plastic bottle', 1, 2);
INSERT INTO Customers (CompanyID, CustomerID, FirstName, LastName, Address, City, State, PostalCode, Country, Inactive)
  VALUES ('1', '1', 'Receiving', 'Dock', '1 Main Street', 'Harrisburg', 'PA', '17101', 'USA', 0);
INSERT INTO Carriers (CompanyID, Carrier) VALUES ('1', 'Ground');
-- A ground shipment given to one of these carriers is offered its form among the shipping papers (frmPapers).
INSERT INTO Carriers (CompanyID, Carrier) VALUES ('1', 'UPS'), ('1', 'FedEx');
INSERT INTO Modes (RegType, ModeId, ModeNum, ModeDesc, Notes, NOLTDQTY, NOEXCEPTEDQTY, NOHAZARDOUSWASTE, NORADIOACTIVE)
  VALUES (1, 5, 5, 'Ground', 'Ground', 0, 0, 0, 0), (1, 7, 7, 'Air', 'Air', 0, 0, 0, 0);
-- The units a material line is given in (the shipment screens and clsChemical read them here).
INSERT INTO Units (Abbreviation, Units, ToUnit) VALUES ('L', 'Liters', 'L'), ('KG', 'Kilograms', 'KG');

-- The texts of the error codes the material rules report.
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

-- A row for each list the reference screens show: a country, a technical name, a report default, a template and a
-- posted shipment.
INSERT INTO Countries (CompanyID, Country) VALUES ('1', 'USA');
INSERT INTO TechnicalNames (CompanyID, TechNamesID, TechnicalName, UNNum, RQ) VALUES ('1', 1, 'Acetone', 'UN1993', '');
UPDATE SeqNumbers SET TechNamesID = 1;
INSERT INTO Reports (CompanyID, Department, ReportName, PrinterName, TopMargin, LeftMargin, RightMargin, BottomMargin, Copies)
  VALUES ('1', 'SHIPPING', 'Shipping Papers', '', '0', '0', '0', '0', '1');
INSERT INTO Shipments (CompanyID, Template, TemplateName, RegType, ModeID, CustomerID, CustName, Department, ShipDate, Posted,
                       CertPrinted, CertID, HoldShipment, CancelShipment, Log2Manifest)
  VALUES ('1', 1, 'Acetone by ground', 1, 5, '1', 'Receiving Dock', 'SHIPPING', NULL, 0, 0, 0, 0, 0, 0),
         ('1', 0, '', 1, 5, '1', 'Receiving Dock', 'SHIPPING', '2025-01-02', 1, 1, 0, 0, 0, 0);
