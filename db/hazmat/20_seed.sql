-- Seed rows for the regulatory reference data (DSN HAZMAT): a handful of 49-CFR (RegType 1) hazardous materials
-- with their labels, packaging and modes, so that a shipment can be made and printed.

INSERT INTO Modes (RegType, ModeId, ModeNum, ModeDesc, Notes, NOLTDQTY, NOEXCEPTEDQTY, NOHAZARDOUSWASTE, NORADIOACTIVE)
  VALUES (1, 5, 5, 'Ground', 'Ground', 0, 0, 0, 0), (1, 7, 7, 'Air', 'Air', 0, 0, 0, 0);

INSERT INTO Labels_Classes (RegType, LabelID, ClassID, Class, Description)
  VALUES (1, 3, 3, '3', 'Flammable Liquid'), (1, 8, 8, '8', 'Corrosive');

INSERT INTO Hazmat (RegType, HazmatID, UNNum, ProperName, Material, MaterialFullName, Class, ClassDOT, PKGroup, Labels,
                    Label1, Subsidiary, Subsidiary2, ModeID, OuterPackID, ShippingUnits, ERGNum, Forbidden, Flags)
  VALUES (1, 1, 'UN1090', 'E2', 'Acetone', 'Acetone', '3', '3', 'II', '3', 3, '', '', 5, 1, 'L', 127, 0, ''),
         (1, 2, 'UN1993', 'E1', 'Flammable liquids, n.o.s.', 'Flammable liquids, n.o.s.', '3', '3', 'III', '3', 3, '', '', 5, 1, 'L', 128, 0, ''),
         (1, 3, 'UN1830', 'E2', 'Sulfuric acid', 'Sulfuric acid', '8', '8', 'II', '8', 8, '', '', 5, 2, 'L', 137, 0, '');

-- Two explosives (Explosive = 1): the Compatibility for Explosives chart lists their groups, D and S.
INSERT INTO Hazmat (RegType, HazmatID, UNNum, ProperName, Material, MaterialFullName, Class, ClassDOT, PKGroup, Labels,
                    Label1, Subsidiary, Subsidiary2, ModeID, OuterPackID, ShippingUnits, ERGNum, Forbidden, Flags, Explosive)
  VALUES (1, 4, 'UN0081', 'E0', 'Explosive, blasting, type A', 'Explosive, blasting, type A', '1.1D', '1.1D', '', '1.1D', 1, '', '', 5, 1, 'KG', 112, 0, '', 1),
         (1, 5, 'UN0323', 'E0', 'Cartridges, power device', 'Cartridges, power device', '1.4S', '1.4S', '', '1.4S', 1, '', '', 5, 1, 'KG', 114, 0, '', 1);

-- HazmatMode rows forbid a material for a mode (clsValidShip): none of these is forbidden by ground or air.
-- The limits the rules read (GetInnerLimit, CalcVariables): the inner receptacle by ground (InnerMax) and by UPS Ground
-- (UPSInnerMax), the package by passenger aircraft or motor (PassLimits), by cargo aircraft (CargoLimits) and by UPS
-- Ground (UPSTruckTotal), in litres; and the 49 CFR 173 sections of their exceptions, non-bulk and bulk packagings.
UPDATE Hazmat SET InnerMax = 450, UPSInnerMax = 4, PassLimits = 5, CargoLimits = 60, UPSTruckTotal = 30, Exceptions = '173.150', NonBulk = '173.202', BulkShip = '173.242' WHERE RegType = 1 AND HazmatID = 1;
UPDATE Hazmat SET InnerMax = 450, UPSInnerMax = 4, PassLimits = 60, CargoLimits = 220, UPSTruckTotal = 30, Exceptions = '173.150', NonBulk = '173.203', BulkShip = '173.242' WHERE RegType = 1 AND HazmatID = 2;
UPDATE Hazmat SET InnerMax = 450, UPSInnerMax = 1, PassLimits = 1, CargoLimits = 30, UPSTruckTotal = 30, Exceptions = '173.154', NonBulk = '173.202', BulkShip = '173.242' WHERE RegType = 1 AND HazmatID = 3;

-- Litres given in litres (clsChemical.UnitsAbbr reads the regulated unit of Units' abbreviation and unit here).
INSERT INTO Conversions (UnitUnit, Factor, RegUnits) VALUES ('LL', 1, 'L');

INSERT INTO SeqNumbers (HazmatID) VALUES (3);

INSERT INTO Regulations (RegType, RegulationID, Description, ShipPop)
  VALUES (1, '173.150', 'Exceptions for Class 3 (flammable and combustible liquids).', '0');
-- The regulations the shipment screen, its wizard and Packaging Instructions (IATA) - Fast open (HazShipment.ShowRegulation):
-- 173.13, 173.25 (overpacks) and 173.308, the 49-CFR exceptions, non-bulk and bulk sections the seeded materials name
-- (173.154, 173.202, 173.203, 173.242; the shipment screen's Regulation button), and the IATA packing instructions the
-- seeded materials name (35_shipment_data.sql).
-- ShipPop '0': the wizard's package step shows none of them by itself.
INSERT INTO Regulations (RegType, RegulationID, Description, ShipPop) VALUES
  (1, '173.13', 'Exceptions for small inner receptacles of some hazard classes, cushioned in a strong outer packaging.', '0'),
  (1, '173.25', 'Overpacks: marked OVERPACK, with the markings and labels of the packages inside unless they show.', '0'),
  (1, '173.308', 'Lighters and lighter refills: how they are packaged and shipped.', '0'),
  (1, '173.154', 'Exceptions for Class 8 (corrosive materials).', '0'),
  (1, '173.202', 'Non-bulk packagings for liquid hazardous materials in packing group II.', '0'),
  (1, '173.203', 'Non-bulk packagings for liquid hazardous materials in packing group III.', '0'),
  (1, '173.242', 'Bulk packagings for certain medium hazard liquids and solids, including solids with dual hazards.', '0'),
  (2, '353', 'Class 3 liquids, packing group II, on passenger and cargo aircraft: combination packagings.', '0'),
  (2, '364', 'Class 3 liquids, packing group II, on cargo aircraft only: combination packagings.', '0'),
  (2, '355', 'Class 3 liquids, packing group III, on passenger and cargo aircraft: combination packagings.', '0'),
  (2, '366', 'Class 3 liquids, packing group III, on cargo aircraft only: combination packagings.', '0'),
  (2, '851', 'Class 8 liquids, packing group II, on passenger and cargo aircraft: combination packagings.', '0'),
  (2, '855', 'Class 8 liquids, packing group II, on cargo aircraft only: combination packagings.', '0'),
  (2, 'Y341', 'Class 3 liquids, packing group II, in limited quantities.', '0'),
  (2, 'Y344', 'Class 3 liquids, packing group III, in limited quantities.', '0'),
  (2, 'Y840', 'Class 8 liquids, packing group II, in limited quantities.', '0');

-- The special provisions of the 49-CFR materials (172.101 column 7; IATA's and IMO's in 35_shipment_data.sql), listed
-- with commas as the S. Provisions buttons read Hazmat.Special, and their texts: 49-CFR's S. Provisions opens 172.102,
-- IATA's and IMO's read each code (and IMO's P. Instructions the packing instruction) from Regulations.
UPDATE Hazmat SET Special = 'IB2, T4, TP1' WHERE RegType = 1 AND HazmatID = 1;
UPDATE Hazmat SET Special = 'B1, B52, IB3, T4, TP1, TP29' WHERE RegType = 1 AND HazmatID = 2;
UPDATE Hazmat SET Special = 'A3, A7, B3, B83, B84, IB2, N34, T8, TP2' WHERE RegType = 1 AND HazmatID = 3;
INSERT INTO Regulations (RegType, RegulationID, Description, ShipPop) VALUES
  (1, '172.102', 'Special provisions, the codes of column 7 of the 172.101 table. A3: glass inner packagings are packed with absorbent material in tightly closed metal receptacles. A7: steel packagings are corrosion-resistant or protected against corrosion. B1: flash point 38 C to 93 C, bulk packagings of 173.241; below 38 C, of 173.242. B3: MC 300, 301, 302, 303, 305 and 306 and DOT 406 cargo tanks and DOT 57 portable tanks are not authorized. B52: non-reclosing pressure relief devices are authorized on DOT 57 portable tanks. B83: no bottom outlets on tank cars of sulfuric acid over 65.25 percent. B84: packagings are lined against the lading or have a corrosion allowance, for sulfuric acid up to 65.25 percent. IB2: IBCs 31A, 31B, 31N, 31H1, 31H2 and 31HZ1, for liquids of vapor pressure up to 110 kPa at 50 C. IB3: the IBCs of IB2 and composite 31HA2, 31HB2, 31HN2, 31HD2 and 31HH2. N34: no aluminum where the packaging touches the lading. T4, T8: portable tanks of test pressure 2.65 bar (T4), or 4 bar without bottom openings (T8). TP1, TP2: filled to at most 97 (TP1) or 95 (TP2) / (1 + a(tr - tf)) percent. TP29: a portable tank of 1.5 bar test pressure may be used where 1.5 times the MAWP is 1.5 bar or less.', '0'),
  (2, 'A3', 'A substance of this entry that, when tested, meets the criteria of no class or division is not subject to these Regulations.', '0'),
  (3, '163', 'A substance listed by name may not go under this entry. It may contain up to 20 percent nitrocellulose of at most 12.6 percent nitrogen (dry mass).', '0'),
  (3, '223', 'A substance of this entry that, when tested, meets the criteria of no class is not subject to this Code.', '0'),
  (3, '367', 'On the documents, "Paint related material" may name packages holding both paint and paint related material.', '0'),
  (3, '955', 'A viscous substance and its packaging that meet 2.3.2.5 are free of the packing, marking and labelling of chapters 4.1, 5.2 and 6.1.', '0'),
  (3, 'P001', 'Liquids: combination packagings with inner receptacles of glass up to 10 L, plastics up to 30 L, metal up to 40 L (boxes up to 75 kg in packing group I, 400 kg in II and III); single packagings.', '0');

-- The acceptance check lists the Checklists report prints (types NON-RADIOACTIVE and NON-RADIOACTIVE CFR).
INSERT INTO CheckLists (CheckListType, Section1, ListOrder, SubOrder, Description, chkYes, chkNo, chkNA, PageBreakAfter)
  VALUES ('NON-RADIOACTIVE', 'DOCUMENTATION', 1, 0, 'Two copies of the shipper''s declaration, in English, are given.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE', 'DOCUMENTATION', 2, 0, 'The air waybill shows the dangerous goods statement.', 1, 1, 1, 0),
         ('NON-RADIOACTIVE', 'PACKAGES', 3, 0, 'Each package bears its UN number, proper shipping name and hazard labels.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE CFR', 'SHIPPING PAPERS', 1, 0, 'The shipping paper gives the basic description and the emergency response number.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE CFR', 'PACKAGES', 2, 0, 'Each package is marked and labelled as 49 CFR 172 requires.', 1, 1, 1, 0);

-- A few rows for each regulatory list the Reference menu opens (screens 16-20, 27, 34, 37-39, 74, 83, 88, 101, 107,
-- 114, 126, 132), so each shows a list to work on.
-- (The IATA, IMO and TDG materials, HazmatID 101-303, stand in 35_shipment_data.sql.)
UPDATE SeqNumbers SET HazmatID = 303, CFRRegsID = 2, CFRRegsDetailID = 2, IMORegsID = 1, IMORegsDetailID = 2, ADRRegsID = 1;
INSERT INTO RadioActive (RadioActiveID, Nuclide, Element, A1Value, A2Value, RQLimit)
  VALUES (1, 'Co-60', 'Cobalt', '0.4', '0.4', '0.01'), (2, 'Cs-137', 'Caesium', '2', '0.6', '1');
INSERT INTO Conversions (UnitUnit, Factor, RegUnits) VALUES ('ML', 0.001, 'L');
INSERT INTO Explosive (UNNum, PackMethod) VALUES ('UN0012', 'P130'), ('UN0014', 'P130');
INSERT INTO NewExplosive (PackMethod, Packing, InnerRec, Intermediate, OuterRec)
  VALUES ('P130', 'Boxes', 'Not necessary', 'Not necessary', 'Boxes of steel');
INSERT INTO OrganicPacking (OrganicPackID, PackingType, Description, InnerLimit, OuterLimit, RegType)
  VALUES (1, 'OP1', 'Packing method OP1', '0.5 kg', '0.5 kg', 1), (2, 'OP2', 'Packing method OP2', '0.5 kg', '10 kg', 1);
INSERT INTO Organic (OrganicID, UNNum, Material, PackMethod, Percentage, RegType)
  VALUES (1, 'UN3101', 'tert-Butyl peroxyacetate', 'OP5', '52-77', 1), (2, 'UN3105', 'Acetyl acetone peroxide', 'OP7', '42', 1);
INSERT INTO IATARegs (CodeID, UNID, OuterPackagings, OperatorVar, StateVar, NoInner, NoSingle, IP1, IP2)
  VALUES ('353', 'UN1090', 'Boxes, drums, jerricans', 'FX-02', 'USG-04', 0, 0, 5, 5), ('364', 'UN1090', 'Boxes, drums', '', '', 0, 0, 60, 60);
INSERT INTO Operators (CarrierVar, Variations) VALUES ('FX-02', 'FedEx: dangerous goods in airway bill'), ('UP-01', 'UPS: no passenger aircraft');
INSERT INTO StateVars (StateVar, Variations) VALUES ('USG-04', 'USA: hazardous materials registration'), ('CAG-01', 'Canada: TDG');
INSERT INTO RQTable (RQID, TechnicalName, RQValue) VALUES (1, 'Acetone', '5000'), (2, 'Sulfuric acid', '1000');
INSERT INTO Countries (CompanyID, Country) VALUES ('1', 'USA'), ('1', 'CANADA');
-- The excepted quantity codes the materials carry (Hazmat.ProperName, read as EQValue), with each
-- code's inner and outer limits (E1 30 and 1000 g or mL, E2 30 and 500) in the material's units, L or kg, which the
-- checks compare Qty x Multiplier with.
INSERT INTO Excepted (RegType, EQValue, EInner, EOuter) VALUES
  (1, 'E1', 0.03, 1), (1, 'E2', 0.03, 0.5),
  (2, 'E1', 0.03, 1), (2, 'E2', 0.03, 0.5), (3, 'E1', 0.03, 1), (3, 'E2', 0.03, 0.5), (4, 'E1', 0.03, 1), (4, 'E2', 0.03, 0.5);
-- The limited quantities of acetone (173.150) and sulfuric acid (173.154), packing group II: inner packagings of 1 L
-- each in any strong outer packaging (a combination packaging) of 30 kg gross at most; 173.154 takes no PG I.
INSERT INTO CFRRegs (CFRRegsID, PackID, UNID, byAir, MetalLimit, GlassLimit, PlasticsLimit, NoInnerLimit)
  VALUES (1, '173.150', 'UN1090', 0, 1, 1, 1, 0), (2, '173.154', 'UN1830', 0, 1, 1, 1, 0);
INSERT INTO CFRRegsDetail (CFRRegsDetailID, CFRRegsID, PackType, TypeOfPacking, PGI, PGII, PGIII, PGIOuterLimits, PGIIOuterLimits,
                           PGIIIOuterLimits, NoOuterLimit, OverRideInnerLimit, NoInnerLimit)
  VALUES (1, 1, 'ALL', 'C', 1, 1, 1, 30, 30, 30, 0, 0, 0), (2, 2, 'ALL', 'C', 0, 1, 1, 0, 30, 30, 0, 0, 0);
-- IMDG P001 for every UN number that names it (the IMO materials): inner glass 10 L, plastics 30 L, metal 40 L; a
-- fibreboard box (4G) or steel drum (1A) of a combination packaging holds 75 kg in PG I, 400 kg in PG II and III.
INSERT INTO IMORegs (IMORegsID, PackID, UNID, MetalLimit, GlassLimit, PlasticsLimit, NoInnerLimit) VALUES (1, 'P001', 'ALL', 40, 10, 30, 0);
INSERT INTO IMORegsDetail (IMORegsDetailID, IMORegsID, PackType, TypeOfPacking, PGI, PGII, PGIII, PGIOuterLimits, PGIIOuterLimits,
                           PGIIIOuterLimits, NoOuterLimit, OverRideInnerLimit)
  VALUES (1, 1, '4G', 'C', 1, 1, 1, 75, 400, 400, 0, 0), (2, 1, '1A', 'C', 1, 1, 1, 75, 400, 400, 0, 0);
INSERT INTO ADRRegs (ADRRegsID, UNID) VALUES (1, 'UN1090');
