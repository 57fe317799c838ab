-- Seed rows for the company data (DSN HazShipper): the fewest that the start, the login, the main menu and a
-- shipment need. Fields that the code keeps through its own xx_crypt (SecUsers Field1/4/5/6/7/8, SecNodes Field1-5,
-- SecAccess, SecGroupUsers) hold values computed by calling Utility.xx_crypt; the comment beside each says what it
-- holds. No registration or licence key: Registration is blank, so the code's own demo runs.

-- The company (CompanyID 1, as ctlPassword creates it) and one department, both in the USA like the seeded
-- customer, so a 49-CFR shipment from the department is domestic (clsShipment reads the department's Country/State).
-- FedExShipperName names the emergency response registrant, which mdiMain.CheckERR asks for after each login.
-- DefaultMode (the 49-CFR mode a new shipment starts with, frmShipWizMain) is Ground, as the seeded template.
-- The UPS book numbers (clsValidShip asks for them on a UPS shipment) are the company's: the demo licence allows no
-- department, so the login sets the departments inactive and a user has none. A range of 100, as the startup wizard's
-- UPS page sets it (EODEnd = EODStart + 99, EODNumber = EODStart). The department SHIPPING holds its own, which the UPS
-- end of day prints for the shipments of that department (the seeded ones).
INSERT INTO Company (CompanyID, Name, Address, City, State, Zip, Country, Flags, Registration, FedExShipperName, DefaultMode,
                     EODStart, EODEnd, EODNumber)
  VALUES ('1', 'Your Company Name', 'Your Company Address', 'Mechanicsburg', 'PA', '17055', 'USA', '', '', 'Your Company Name', 5,
          1000, 1099, 1000);
INSERT INTO Departments (CompanyID, Department, Name, Inactive, Address, City, State, Zip, Country, EODStart, EODEnd, EODNumber)
  VALUES ('1', 'SHIPPING', 'Shipping', 0, 'Your Company Address', 'Mechanicsburg', 'PA', '17055', 'USA', 2000, 2099, 2000);
-- The label layout that a shipment's Print Label prints (ctlHaz_Shipment): 0, the paper label.
UPDATE Company SET LaserLabel = '0' WHERE CompanyID = '1';

-- Users: ADMIN (password ADMIN) and SHIPPER (password SHIPPER, group 1, certified for 49-CFR on the day this seed is
-- loaded, for two years).
-- Field1 = xx_crypt(user number), Field4 = xx_crypt(user id), Field6 = xx_crypt(password), Field5/7/8 = xx_crypt("Y"|"N").
INSERT INTO SecUsers (UserNbr, CompanyID, Field1, Field2, Field3, Field4, Field5, Field6, Field7, Field8, GroupNbr) VALUES
  (1, '1', '26', 'Administrator', 'Administrator', '4245545055', '66', '4245545055', '66', '66', 0),
  (2, '1', '27', 'Shipping', 'Clerk', '60495057574659', '55', '60495057574659', '55', '55', 1);
UPDATE SecUsers SET FirstName = Field2, LastName = Field3, Department = 'SHIPPING', DateCertified = CURDATE(), Expiration = CURDATE() + INTERVAL 2 YEAR WHERE UserNbr = 2;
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
  ('2626', '26', '4615978293', '5378749578094974992260818289897891', '54465562', 11, 0, 0, 0, 9), -- E&xit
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

-- The rest of the jobs mdiMain.StartEvent handles by title, made as the rows above (Field4 no tip). ADMIN and
-- TECHUSER see every node; group 1 keeps the grants above (ADMIN grants more in the Menu Security Tree). The code
-- itself hides some of them (GetNextMenu: &Backup/Restore outside Access, Recover Shipments without the RECOVER flag,
-- Reprint a NOTOC, a regulation's submenu &Int Air/&IMO/&TDG when the licence or the user's certification lacks it).
-- "Print Certification" holds the Certification rows below.
INSERT INTO SecNodes (Field1, Field2, Field3, Field4, Field5, Field6, Field7, Field8, Field9, Field10) VALUES
  ('262526', '26', '15448174878078094578897491938678879392', '', '54465562', 101, 0, 0, 0, 3), -- &Change Departments
  ('262527', '26', '156093749193948909648299749177', '', '54465562', 102, 0, 0, 0, 4), -- &Startup Wizard
  ('262528', '26', '154374768494892459789293889178', '', '54465562', 103, 0, 0, 0, 5), -- &Backup/Restore
  ('26252826', '262528', '15437476849489', '', '54465562', 1031, 0, 0, 0, 1), -- &Backup
  ('26252827', '262528', '5978929315889178', '', '54465562', 1032, 0, 0, 0, 2), -- Rest&ore
  ('262529', '26', '15579491807809608182898678879392', '', '54465562', 104, 0, 0, 0, 6), -- &Purge Shipments
  ('262530', '26', '6093919476939491780944888795789193', '', '54465562', 105, 0, 0, 0, 7), -- Structure Convert
  ('272526', '27', '1550879309428291', '', '54465562', 201, 0, 0, 0, 5), -- &Int Air
  ('27252626', '272526', '46879378910960818289867887939209175087930942829118', '', '54465562', 2011, 0, 0, 0, 1), -- Enter Shipments (Int Air)
  ('27252627', '272526', '63827896094285850960818289867887939209175087930942829118', '', '54465562', 2012, 0, 0, 0, 2), -- View All Shipments (Int Air)
  ('27252628', '272526', '54748287937482870961788689857493789209175087930942829118', '', '54465562', 2013, 0, 0, 0, 3), -- Maintain Templates (Int Air)
  ('272527', '27', '15505456', '', '54465562', 202, 0, 0, 0, 6), -- &IMO
  ('27252726', '272527', '468793789109608182898678879392091750545618', '', '54465562', 2021, 0, 0, 0, 1), -- Enter Shipments (IMO)
  ('27252727', '272527', '638278960942858509608182898678879392091750545618', '', '54465562', 2022, 0, 0, 0, 2), -- View All Shipments (IMO)
  ('27252728', '272527', '547482879374828709617886898574937892091750545618', '', '54465562', 2023, 0, 0, 0, 3), -- Maintain Templates (IMO)
  ('272528', '27', '15614548', '', '54465562', 203, 0, 0, 0, 7), -- &TDG
  ('27252826', '272528', '468793789109608182898678879392091761454818', '', '54465562', 2031, 0, 0, 0, 1), -- Enter Shipments (TDG)
  ('27252827', '272528', '638278960942858509608182898678879392091761454818', '', '54465562', 2032, 0, 0, 0, 2), -- View All Shipments (TDG)
  ('27252828', '272528', '547482879374828709617886898574937892091761454818', '', '54465562', 2033, 0, 0, 0, 3), -- Maintain Templates (TDG)
  ('272529', '27', '5978768895789109608182898678879392', '', '54465562', 204, 0, 0, 0, 8), -- Recover Shipments
  ('272530', '27', '57918287930944789193827982767493828887', '', '54465562', 205, 0, 0, 0, 9), -- Print Certification
  ('282526', '28', '155474828793748287094478919382798276749382888792', '', '54465562', 301, 0, 0, 0, 11), -- &Maintain Certifications
  ('282527', '28', '15548292760960787694918293980961917878', '', '54465562', 302, 0, 0, 0, 12), -- &Misc Security Tree
  ('282528', '28', '6191748287828780095474828793788774877678', '', '54465562', 303, 0, 0, 0, 13), -- Training Maintenance
  ('292526', '29', '4974997491778894920954749378918274859209175042614218', '', '54465562', 401, 0, 0, 0, 4), -- Hazardous Materials (IATA)
  ('292527', '29', '49749974917788949209547493789182748592091750545618', '', '54465562', 402, 0, 0, 0, 5), -- Hazardous Materials (IMO)
  ('292528', '29', '49749974917788949209547493789182748592091761454818', '', '54465562', 403, 0, 0, 0, 6), -- Hazardous Materials (TDG)
  ('292529', '29', '6382789609597880948574938288879209175087930942829118', '', '54465562', 404, 0, 0, 0, 7), -- View Regulations (Int Air)
  ('292530', '29', '63827896095978809485749382888792091750545618', '', '54465562', 405, 0, 0, 0, 8), -- View Regulations (IMO)
  ('292531', '29', '63827896095978809485749382888792091761454818', '', '54465562', 406, 0, 0, 0, 9), -- View Regulations (TDG)
  ('292532', '29', '57747684748082878009508792939194769382888792091744475918', '', '54465562', 407, 0, 0, 0, 10), -- Packaging Instructions (CFR)
  ('292533', '29', '5774768474808287800950879293919476938288879209175042614218', '', '54465562', 408, 0, 0, 0, 11), -- Packaging Instructions (IATA)
  ('292534', '29', '577476847480828780095087929391947693828887920917504261421809220947749293', '', '54465562', 409, 0, 0, 0, 12), -- Packaging Instructions (IATA) - Fast
  ('292625', '29', '57747684748082878009508792939194769382888792091750545618', '', '54465562', 410, 0, 0, 0, 13), -- Packaging Instructions (IMO)
  ('292626', '29', '57747684748082878009508792939194769382888792091742455918', '', '54465562', 411, 0, 0, 0, 14), -- Packaging Instructions (ADR)
  ('292627', '29', '5689789174938891096374918274938288879209175042614218', '', '54465562', 412, 0, 0, 0, 15), -- Operator Variations (IATA)
  ('292628', '29', '6093749378096374918274938288879209175042614218', '', '54465562', 413, 0, 0, 0, 16), -- State Variations (IATA)
  ('292629', '29', '4974997491778894920960947592937487767892', '', '54465562', 414, 0, 0, 0, 17), -- Hazardous Substances
  ('292630', '29', '56918074878276', '', '54465562', 415, 0, 0, 0, 18), -- Organic
  ('292631', '29', '569180748782760957747684828780', '', '54465562', 416, 0, 0, 0, 19), -- Organic Packing
  ('292632', '29', '597477828874769382957892', '', '54465562', 417, 0, 0, 0, 20), -- Radioactives
  ('292633', '29', '46978985889282957892', '', '54465562', 418, 0, 0, 0, 21), -- Explosives
  ('292634', '29', '46978985889282957892095474828793788774877678', '', '54465562', 419, 0, 0, 0, 22), -- Explosives Maintenance
  ('292725', '29', '44888689749374758285829398', '', '54465562', 420, 0, 0, 0, 23), -- Compatability
  ('292726', '29', '44888689749382758285829398097988910946978985889282957892', '', '54465562', 421, 0, 0, 0, 24), -- Compatibility for Explosives
  ('292727', '29', '44888795789192828887096287829392', '', '54465562', 422, 0, 0, 0, 25), -- Conversion Units
  ('292728', '29', '44889487939182789209176078769491787718', '', '54465562', 423, 0, 0, 0, 26), -- Countries (Secured)
  ('292729', '29', '46977678899378770958947487938293827892', '', '54465562', 424, 0, 0, 0, 27), -- Excepted Quantities
  ('292730', '29', '4686789180788776980915597892898887927809489482777875888884', '', '54465562', 425, 0, 0, 0, 28), -- Emergency &Response Guidebook
  ('302526', '30', '57918287930943749122448877780953829293091729342244475918', '', '54465562', 501, 0, 0, 0, 3), -- Print Bar-Code List (49-CFR)
  ('302527', '30', '5791828793094374912244887778095382929309175087930942829118', '', '54465562', 502, 0, 0, 0, 4), -- Print Bar-Code List (Int Air)
  ('302528', '30', '57918287930943749122448877780953829293091750545618', '', '54465562', 503, 0, 0, 0, 5), -- Print Bar-Code List (IMO)
  ('302529', '30', '57918287930943749122448877780953829293091761454818', '', '54465562', 504, 0, 0, 0, 6), -- Print Bar-Code List (TDG)
  ('302530', '30', '5791828793097409448178768485829293091744475918', '', '54465562', 505, 0, 0, 0, 7), -- Print a Checklist (CFR)
  ('302531', '30', '579182879309740944817876848582929309175087930942829118', '', '54465562', 506, 0, 0, 0, 8), -- Print a Checklist (Int Air)
  ('302532', '30', '579182879309740955888722597477828874769382957809448178768485829293', '', '54465562', 507, 0, 0, 0, 9), -- Print a Non-Radioactive Checklist
  ('302533', '30', '6257600959782257918287930944789193827982767493828887', '', '54465562', 508, 0, 0, 0, 10), -- UPS Re-Print Certification
  ('302534', '30', '6257600959782257918287930944918892920943889177789109447487747774', '', '54465562', 509, 0, 0, 0, 11), -- UPS Re-Print Cross Border Canada
  ('302625', '30', '47787746970959782257918287930944789193827982767493828887', '', '54465562', 510, 0, 0, 0, 12), -- FedEx Re-Print Certification
  ('302626', '30', '597889918287930974095556615644', '', '54465562', 511, 0, 0, 0, 13), -- Reprint a NOTOC
  ('312526', '31', '4974992260818289897891098887099381780915647875', '', '54465562', 601, 0, 0, 0, 2), -- Haz-Shipper on the &Web
  ('312527', '31', '155382767887927809428091787886788793', '', '54465562', 602, 0, 0, 0, 3), -- &License Agreement
  ('312528', '31', '15597880829293917493828887', '', '54465562', 603, 0, 0, 0, 4), -- &Registration
  ('312529', '31', '487893095978809485749382888792', '', '54465562', 604, 0, 0, 0, 5); -- Get Regulations

-- The daily certifications "Print Certification" lists (49-CFR, RegType 1), each printing its carrier's end-of-day
-- report: UPS (its ground and air shipments) and FedEx (ModeID 10). The shipment control's PrintFedExCert and
-- PrintUPSCert (the interface's) ask for CertID 1 and 2.
INSERT INTO Certification (CertID, CertName, ModeID, RegAll, RegType, UPSAir, UPSAll, UPSGround, ReportName) VALUES
  (2, 'UPS', 6, 0, 1, 0, 1, 0, 'UPSEndOfDay'),
  (1, 'FedEx', 10, 0, 1, 0, 0, 0, 'FedExEndOfDay');

-- The start's one-time steps (ProjectMain.RunCustomCode) are already done on a new database.
INSERT INTO RunOnceSQL (UniqueID, RunDate) VALUES (10000, NOW()), (10001, NOW());

-- Screen settings the reference screens read.
INSERT INTO RefProperties (Flags, RedForRequired) VALUES ('', 'Y');

-- Outer packaging, a customer and a carrier so that a shipment can be made.
INSERT INTO OuterPackaging (CompanyID, OuterPackID, OuterPack, Description, RegType, CFRCode, UNSpecBox, weight)
  VALUES ('1', 1, '4G', 'Fibreboard box', 1, '4G', 1, 0.5), ('1', 2, '1A1', 'Steel drum, non-removable head', 1, '1A1', 1, 10);
INSERT INTO InnerPackaging (CompanyID, InnerPackID, InnerPack, InnerPackaging, RegType, ListOrder, Inactive, LimitType)
  VALUES ('1', '1', 'Glass', 'Glass bottle', 1, 1, 0, 1), ('1', '2', 'Plastic', 'Plastic bottle', 1, 2, 0, 2);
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
