-- Regulatory reference data (DSN HAZMAT): each table and column that the code's SQL reads or writes.

CREATE TABLE ADRRegs (
  ADRRegsID INT NULL,
  UNID VARCHAR(255) NULL
);

CREATE TABLE ADRRegsDetail (
  ADRRegsDetailID INT NULL,
  ADRRegsID INT NULL
);

-- The 49-CFR packaging sections' limits (CheckQuantityCFR), as IMORegs and IMORegsDetail: a row by PackID (the
-- material's Exceptions, NonBulk or BulkShip section), UNID ('UN1090' or 'ALL') and byAir (rows tried first by
-- aircraft; ground takes the rows with 0).
CREATE TABLE CFRRegs (
  byAir INT NULL,
  CFRRegsID INT NULL,
  FiberLimit DOUBLE NULL,
  GlassAmpLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  MetalLimit DOUBLE NULL,
  NoInnerLimit INT NULL,
  PackID VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TextileLimit DOUBLE NULL,
  UNID VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE CFRRegsDetail (
  CFRRegsDetailID INT NULL,
  CFRRegsID INT NULL,
  FiberLimit DOUBLE NULL,
  GlassAmpLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  MetalLimit DOUBLE NULL,
  NoInnerLimit INT NULL,
  NoOuterLimit INT NULL,
  OverRideInnerLimit INT NULL,
  PackType VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PGI INT NULL,
  PGII INT NULL,
  PGIII INT NULL,
  PGIIIOuterLimits DOUBLE NULL,
  PGIIOuterLimits DOUBLE NULL,
  PGIOuterLimits DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TextileLimit DOUBLE NULL,
  TypeOfPacking VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE Compatible (
  Air VARCHAR(255) NULL,
  Class1 VARCHAR(255) NULL,
  Class2 VARCHAR(255) NULL,
  Ground VARCHAR(255) NULL,
  Rail VARCHAR(255) NULL,
  Vessel VARCHAR(255) NULL
);

CREATE TABLE CompatibleExplosives (
  CompatibleCFR VARCHAR(255) NULL,
  Group1 VARCHAR(255) NULL,
  Group2 VARCHAR(255) NULL
);

CREATE TABLE Conversions (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  Factor VARCHAR(255) NULL,
  RegUnits VARCHAR(255) NULL,
  UnitUnit VARCHAR(255) NULL
);

CREATE TABLE Countries (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  CompanyID VARCHAR(255) NULL,
  Country VARCHAR(255) NULL
);

CREATE TABLE Excepted (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  RegType INT NULL,
  EQValue VARCHAR(10) NULL,
  EInner DOUBLE NULL,
  EOuter DOUBLE NULL
);

CREATE TABLE Explosive (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  PackMethod VARCHAR(255) NULL,
  UNNum VARCHAR(255) NULL
);

CREATE TABLE Hazmat (
  AirG INT NULL,
  AirGlass DOUBLE NULL,
  AirMetal DOUBLE NULL,
  BulkShip VARCHAR(100) NULL,
  CargoG INT NULL,
  CargoLimits DOUBLE NULL,
  Class VARCHAR(100) NULL,
  ClassDOT VARCHAR(100) NULL,
  DefaultInner VARCHAR(100) NULL,
  DefaultMode INT NULL,
  DefaultOuter INT NULL,
  ERAPLimit DOUBLE NULL,
  ERGNum INT NULL,
  Exceptions VARCHAR(100) NULL,
  ExpirationDate DATETIME NULL,
  Explosive INT NULL,
  ExplosiveID INT NULL,
  FedExException INT NULL,
  Flags VARCHAR(100) NULL,
  Forbidden INT NULL,
  ForbiddenPassShip INT NULL,
  HazDataPath VARCHAR(100) NULL,
  HazmatID INT NULL,
  InhaleHazard INT NULL,
  InnerMax DOUBLE NULL,
  InnerPackaging_RowID INT NULL,
  InnerVolume DOUBLE NULL,
  Label1 INT NULL,
  Label2 INT NULL,
  Label3 INT NULL,
  Label4 INT NULL,
  Labels VARCHAR(100) NULL,
  LTDLimit DOUBLE NULL,
  LTDQTYRestrict VARCHAR(255) NULL,
  Marine INT NULL,
  Material VARCHAR(100) NULL,
  MaterialFullName VARCHAR(100) NULL,
  MaxGrossWeight DOUBLE NULL,
  MaxGrossWeightLTDQTY DOUBLE NULL,
  ModeID INT NULL,
  NoCanada INT NULL,
  NoFedx INT NULL,
  NonBulk VARCHAR(100) NULL,
  NOS INT NULL,
  NoUPSExc INT NULL,
  NoUPSExcAir INT NULL,
  NoUPSInternational INT NULL,
  ORM VARCHAR(100) NULL,
  OuterPackID INT NULL,
  PassLimits DOUBLE NULL,
  PKGroup VARCHAR(100) NULL,
  ProperName VARCHAR(100) NULL,
  RegType INT NULL,
  RQID INT NULL,
  ShippingUnits VARCHAR(100) NULL,
  ShowForDemo INT NULL,
  Special VARCHAR(100) NULL,
  SpecialDefault INT NULL,
  SpecialUsed VARCHAR(100) NULL,
  Subsidiary VARCHAR(100) NULL,
  Subsidiary2 VARCHAR(100) NULL,
  TruckLimit DOUBLE NULL,
  UNNum VARCHAR(100) NULL,
  UPSAirLimit DOUBLE NULL,
  UPSAirLimit2 DOUBLE NULL,
  UPSAirTotal DOUBLE NULL,
  UPSCargoLimits DOUBLE NULL,
  UPSDotAir INT NULL,
  UPSDotGround INT NULL,
  UPSInnerMax DOUBLE NULL,
  UPSLTDLimit DOUBLE NULL,
  UPSNoAir INT NULL,
  UPSNoAirLTDQTY DOUBLE NULL,
  UPSNone INT NULL,
  UPSOnly INT NULL,
  UPSPackLimit DOUBLE NULL,
  UPSTruckTotal DOUBLE NULL,
  UPSType5 INT NULL,
  UseGrossWeight DOUBLE NULL,
  UseGrossWeightCargo DOUBLE NULL,
  UseGrossWeightLTDQTY DOUBLE NULL,
  UseGrossWeightUPSCargo DOUBLE NULL,
  UseGrossWeightUPSLTDQTY DOUBLE NULL,
  UseGrossWeightUPSPass DOUBLE NULL,
  Volume DOUBLE NULL,
  VolumeAir DOUBLE NULL,
  Wet INT NULL
);

CREATE TABLE Hazmat_IMO_Packing (
  HazmatID INT NULL,
  Instruction TEXT NULL,
  InstructionType TEXT NULL
);

CREATE TABLE Hazmat_TDG_Packing (
  HazmatID INT NULL,
  Instruction TEXT NULL,
  InstructionType TEXT NULL
);

-- A copy of each material saved on the Hazardous Materials screens (ScreenWizardCode.Add2ActivityTable copies the
-- columns it shares with Hazmat and adds who, when and what).
CREATE TABLE HazmatActivity (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  RegType INT NULL,
  HazmatID INT NULL,
  UNNum VARCHAR(255) NULL,
  ProperName TEXT NULL,
  ActivityDate DATETIME NULL,
  ActivityType VARCHAR(20) NULL,
  ActUser VARCHAR(50) NULL,
  ComputerName VARCHAR(255) NULL
);

-- The modes each material is forbidden by (clsValidShip counts rows by RegType, ModeID and HazmatID: a row forbids).
CREATE TABLE HazmatMode (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  RegType INT NULL,
  ModeID INT NULL,
  HazmatID INT NULL
);

CREATE TABLE IATARegs (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  CodeID VARCHAR(255) NULL,
  -- The inner packaging limits, one column per IATA inner packaging ID (CheckQuantityIATA reads the column so named).
  IP1 DOUBLE NULL,
  IP2 DOUBLE NULL,
  IP3 DOUBLE NULL,
  IP3A DOUBLE NULL,
  IP4 DOUBLE NULL,
  IP5 DOUBLE NULL,
  IP6 DOUBLE NULL,
  IP7 DOUBLE NULL,
  IP7A DOUBLE NULL,
  IP7B DOUBLE NULL,
  IP7C DOUBLE NULL,
  IP8 DOUBLE NULL,
  IP9 DOUBLE NULL,
  IP10 DOUBLE NULL,
  IP11 DOUBLE NULL,
  NoInner INT NULL,
  NoSingle INT NULL,
  OperatorVar VARCHAR(255) NULL,
  OuterPackagings VARCHAR(255) NULL,
  StateVar VARCHAR(255) NULL,
  UNID VARCHAR(255) NULL
);

-- The packing instructions' limits (CheckQuantityIMO, CheckQuantityTDG): a row by PackID and UNID (the UN number as
-- 'UN1090', or 'ALL'), its inner limits in the material's units; the detail rows by outer PackType and TypeOfPacking
-- (S single, C combination, B both), the packing groups allowed and their outer limits in kg.
CREATE TABLE IMORegs (
  FiberLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  IMORegsID INT NULL,
  MetalLimit DOUBLE NULL,
  NoInnerLimit INT NULL,
  PackID VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TextileLimit DOUBLE NULL,
  UNID VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE IMORegsDetail (
  FiberLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  IMORegsDetailID INT NULL,
  IMORegsID INT NULL,
  MetalLimit DOUBLE NULL,
  NoOuterLimit INT NULL,
  OverRideInnerLimit INT NULL,
  PackType VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PGI INT NULL,
  PGII INT NULL,
  PGIII INT NULL,
  PGIIIOuterLimits DOUBLE NULL,
  PGIIOuterLimits DOUBLE NULL,
  PGIOuterLimits DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TextileLimit DOUBLE NULL,
  TypeOfPacking VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE Labels_Classes (
  Class VARCHAR(255) NULL,
  ClassID INT NULL,
  Description TEXT NULL,
  I VARCHAR(255) NULL,
  II VARCHAR(255) NULL,
  III VARCHAR(255) NULL,
  LabelID INT NULL,
  RegType INT NULL
);

CREATE TABLE LTDQTY (
  Code VARCHAR(255) NULL,
  ErrorMessage TEXT NULL,
  Glass VARCHAR(255) NULL,
  MaxGrossWeight DOUBLE NULL,
  MaxNetWeight DOUBLE NULL,
  Metal VARCHAR(255) NULL,
  UnitsAbbr VARCHAR(255) NULL
);

CREATE TABLE MarinePollutants (
  Pollutant VARCHAR(255) NULL
);

CREATE TABLE Modes (
  ModeId INT NULL,
  ModeNum INT NULL,
  NOEXCEPTEDQTY DOUBLE NULL,
  NOHAZARDOUSWASTE INT NULL,
  NOLTDQTY DOUBLE NULL,
  NOLTDQTYALLOWID8000 DOUBLE NULL,
  NORADIOACTIVE INT NULL,
  NORADIOACTIVEALLOWEXCEPTED INT NULL,
  Notes TEXT NULL,
  RegType INT NULL,
  ModeDesc VARCHAR(100) NULL
);

CREATE TABLE NewExplosive (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  InnerRec VARCHAR(255) NULL,
  Intermediate VARCHAR(255) NULL,
  OuterRec VARCHAR(255) NULL,
  Packing VARCHAR(255) NULL,
  PackMethod VARCHAR(255) NULL
);

CREATE TABLE Operators (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, -- the row's key on its reference screen
  CarrierVar VARCHAR(255) NULL,
  Variations VARCHAR(255) NULL
);
-- The state variations that the IATA packaging instructions name (ClientServerCode.ShowStateVars, screen 39).
CREATE TABLE StateVars (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  StateVar VARCHAR(255) NULL,
  Variations TEXT NULL
);


CREATE TABLE Organic (
  MassRequired VARCHAR(255) NULL,
  Material VARCHAR(255) NULL,
  Notes TEXT NULL,
  OrganicID INT NULL,
  OrganicMass VARCHAR(255) NULL,
  PackMethod VARCHAR(255) NULL,
  Percentage VARCHAR(255) NULL,
  RegType INT NULL,
  SubRisk VARCHAR(255) NULL,
  SubType VARCHAR(255) NULL,
  UNNum VARCHAR(255) NULL
);

CREATE TABLE OrganicPacking (
  Description TEXT NULL,
  InnerLimit VARCHAR(255) NULL,
  InnerPackID INT NULL,
  OrganicPackID INT NULL,
  OuterLimit VARCHAR(255) NULL,
  OuterPackID INT NULL,
  PackageID INT NULL,
  PackingType VARCHAR(255) NULL,
  RegType INT NULL
);

CREATE TABLE RadioActive (
  A1Value VARCHAR(255) NULL,
  A2Value VARCHAR(255) NULL,
  Element VARCHAR(255) NULL,
  Nuclide VARCHAR(255) NULL,
  RadioActiveID INT NULL,
  RQLimit VARCHAR(255) NULL,
  T1Value VARCHAR(255) NULL,
  T2Value VARCHAR(255) NULL
);

CREATE TABLE Regulations (
  Description TEXT NULL,
  RegulationID VARCHAR(255) NULL,
  ShipPop VARCHAR(255) NULL,
  RegType INT NULL,
  DescriptionHTML TEXT NULL
);

CREATE TABLE RQTable (
  RQID INT NULL,
  RQValue VARCHAR(255) NULL,
  TechnicalName VARCHAR(255) NULL
);

CREATE TABLE TDGRegs (
  FiberLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  MetalLimit DOUBLE NULL,
  NoInnerLimit DOUBLE NULL,
  PackID VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TDGRegsID INT NULL,
  TextileLimit DOUBLE NULL,
  UNID VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE TDGRegsDetail (
  FiberLimit DOUBLE NULL,
  GlassLimit DOUBLE NULL,
  MetalLimit DOUBLE NULL,
  NoOuterLimit DOUBLE NULL,
  OverRideInnerLimit INT NULL,
  PackType VARCHAR(255) NULL,
  PaperLimit DOUBLE NULL,
  PGI INT NULL,
  PGII INT NULL,
  PGIII INT NULL,
  PGIIIOuterLimits DOUBLE NULL,
  PGIIOuterLimits DOUBLE NULL,
  PGIOuterLimits DOUBLE NULL,
  PlasticsLimit DOUBLE NULL,
  RubberLimit DOUBLE NULL,
  TDGRegsID INT NULL,
  TextileLimit DOUBLE NULL,
  TypeOfPacking VARCHAR(255) NULL,
  WoodLimit DOUBLE NULL
);

CREATE TABLE VersionHazShipper (
  MajorVer INT NULL,
  MinorVer INT NULL,
  Revision INT NULL
);

CREATE TABLE Zip (
  City VARCHAR(255) NULL,
  Country VARCHAR(255) NULL,
  State VARCHAR(255) NULL,
  ZipCode VARCHAR(255) NULL,
  ZipNum INT NULL
);

CREATE TABLE CheckLists (
  RowID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CheckListType VARCHAR(50) NULL,
  Section1 VARCHAR(255) NULL,
  ListOrder INT NULL,
  SubOrder INT NULL,
  Description TEXT NULL,
  chkYes INT NULL,
  chkNo INT NULL,
  chkNA INT NULL,
  PageBreakAfter INT NULL
);

CREATE TABLE SeqNumbers (
  UserNbr INT NULL,
  HazmatID INT NULL,
  TechNamesID INT NULL,
  CFRRegsID INT NULL,
  CFRRegsDetailID INT NULL,
  IMORegsID INT NULL,
  IMORegsDetailID INT NULL,
  ADRRegsID INT NULL,
  ADRRegsDetailID INT NULL,
  CustomerID INT NULL
);
