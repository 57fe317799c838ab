-- Seed rows for the regulatory reference data (DSN HAZMAT): a handful of 49-CFR (RegType 1) hazardous materials
-- with their labels, packaging and modes, so that a shipment can be made and printed.

INSERT INTO Modes (RegType, ModeId, ModeNum, ModeDesc, Notes, NOLTDQTY, NOEXCEPTEDQTY, NOHAZARDOUSWASTE, NORADIOACTIVE)
  VALUES (1, 5, 5, 'Ground', 'Ground', 0, 0, 0, 0), (1, 7, 7, 'Air', 'Air', 0, 0, 0, 0);

INSERT INTO Labels_Classes (RegType, LabelID, ClassID, Class, Description)
  VALUES (1, 3, 3, '3', 'Flammable Liquid'), (1, 8, 8, '8', 'Corrosive');

INSERT INTO Hazmat (RegType, HazmatID, UNNum, ProperName, Material, MaterialFullName, Class, ClassDOT, PKGroup, Labels,
                    Label1, Subsidiary, Subsidiary2, ModeID, OuterPackID, ShippingUnits, ERGNum, Forbidden, Flags)
  VALUES (1, 1, 'UN1090', 'Acetone', 'Acetone', 'Acetone', '3', '3', 'II', '3', 3, '', '', 5, 1, 'L', 127, 0, ''),
         (1, 2, 'UN1993', 'Flammable liquids, n.o.s.', 'Flammable liquids, n.o.s.', 'Flammable liquids, n.o.s.', '3', '3', 'III', '3', 3, '', '', 5, 1, 'L', 128, 0, ''),
         (1, 3, 'UN1830', 'Sulfuric acid', 'Sulfuric acid', 'Sulfuric acid', '8', '8', 'II', '8', 8, '', '', 5, 2, 'L', 137, 0, '');

-- HazmatMode rows forbid a material for a mode (clsValidShip): none of these is forbidden by ground or air.

-- Litres given in litres (clsChemical.UnitsAbbr reads the regulated unit of Units' abbreviation and unit here).
INSERT INTO Conversions (UnitUnit, Factor, RegUnits) VALUES ('LL', 1, 'L');

INSERT INTO SeqNumbers (HazmatID) VALUES (3);

INSERT INTO Regulations (RegType, RegulationID, Description, ShipPop)
  VALUES (1, '173.150', 'Exceptions for Class 3 (flammable and combustible liquids).', '');

-- The acceptance check lists the Checklists report prints (types NON-RADIOACTIVE and NON-RADIOACTIVE CFR).
INSERT INTO CheckLists (CheckListType, Section1, ListOrder, SubOrder, Description, chkYes, chkNo, chkNA, PageBreakAfter)
  VALUES ('NON-RADIOACTIVE', 'DOCUMENTATION', 1, 0, 'Two copies of the shipper''s declaration, in English, are given.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE', 'DOCUMENTATION', 2, 0, 'The air waybill shows the dangerous goods statement.', 1, 1, 1, 0),
         ('NON-RADIOACTIVE', 'PACKAGES', 3, 0, 'Each package bears its UN number, proper shipping name and hazard labels.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE CFR', 'SHIPPING PAPERS', 1, 0, 'The shipping paper gives the basic description and the emergency response number.', 1, 1, 0, 0),
         ('NON-RADIOACTIVE CFR', 'PACKAGES', 2, 0, 'Each package is marked and labelled as 49 CFR 172 requires.', 1, 1, 1, 0);
