-- Regulatory data for a shipment of each regulation the demo turns on (RegType 1 49-CFR, 2 IATA, 3 IMO, 4 TDG):
-- the transport modes the code branches on (clsShipment's ModeNum: 1 and 4 rail, 2 aircraft, 3 cargo aircraft only,
-- 5 motor, 6 UPS ground, 7 UPS air, 8 FedEx ground, 9 vessel; ModeID 10 is the FedEx certification's mode, 12
-- FedEx air; the toolbar's IATA UPS, FedEx and DHL buttons open modes 7, 12 and 207), a few materials of each
-- regulation with their packing rows, and a material a mode forbids.
-- The demo lists only materials with ShowForDemo set (frmShipWizChemical).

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

UPDATE Hazmat SET ShowForDemo = 1 WHERE RegType = 1 AND HazmatID IN (1, 2, 3);

INSERT INTO Labels_Classes (RegType, LabelID, ClassID, Class, Description) VALUES
  (2, 3, 3, '3', 'Flammable Liquid'), (2, 8, 8, '8', 'Corrosive'),
  (3, 3, 3, '3', 'Flammable Liquid'), (3, 8, 8, '8', 'Corrosive'),
  (4, 3, 3, '3', 'Flammable Liquid'), (4, 8, 8, '8', 'Corrosive');

-- IATA: NonBulk the passenger packing instruction, BulkShip the cargo one, PassLimits/CargoLimits per package.
INSERT INTO Hazmat (RegType, HazmatID, UNNum, ProperName, Material, MaterialFullName, Class, ClassDOT, PKGroup, Labels, Label1,
                    Subsidiary, Subsidiary2, ModeID, OuterPackID, ShippingUnits, ERGNum, Forbidden, Flags, ShowForDemo,
                    NonBulk, BulkShip, PassLimits, CargoLimits, LTDLimit, Exceptions) VALUES
  (2, 101, 'UN1090', 'E2', 'Acetone', 'Acetone', '3', '3', 'II', '3', 3, '', '', 201, 11, 'L', 127, 0, '', 1, '353', '364', 5, 60, 1, 'Y341'),
  (2, 102, 'UN1993', 'E1', 'Flammable liquid, n.o.s.', 'Flammable liquid, n.o.s.', '3', '3', 'III', '3', 3, '', '', 201, 11, 'L', 128, 0, '', 1, '355', '366', 60, 220, 10, 'Y344'),
  (2, 103, 'UN1830', 'E2', 'Sulphuric acid', 'Sulphuric acid', '8', '8', 'II', '8', 8, '', '', 201, 12, 'L', 137, 0, '', 1, '851', '855', 1, 30, 0.5, 'Y840'),
-- IMO and TDG: the packing instructions are in Hazmat_IMO_Packing / Hazmat_TDG_Packing.
  (3, 201, 'UN1090', 'E2', 'Acetone', 'Acetone', '3', '3', 'II', '3', 3, '', '', 302, 21, 'L', 127, 0, '', 1, '', '', 0, 0, 1, ''),
  (3, 202, 'UN1263', 'E1', 'Paint', 'Paint', '3', '3', 'III', '3', 3, '', '', 302, 21, 'L', 128, 0, '', 1, '', '', 0, 0, 5, ''),
  (3, 203, 'UN1830', 'E2', 'Sulphuric acid', 'Sulphuric acid', '8', '8', 'II', '8', 8, '', '', 302, 22, 'L', 137, 0, '', 1, '', '', 0, 0, 1, ''),
  (4, 301, 'UN1090', 'E2', 'Acetone', 'Acetone', '3', '3', 'II', '3', 3, '', '', 401, 31, 'L', 127, 0, '', 1, '', '', 0, 0, 1, ''),
  (4, 302, 'UN1170', 'E2', 'Ethanol', 'Ethanol', '3', '3', 'II', '3', 3, '', '', 401, 31, 'L', 127, 0, '', 1, '', '', 0, 0, 1, ''),
  (4, 303, 'UN1824', 'E2', 'Sodium hydroxide solution', 'Sodium hydroxide solution', '8', '8', 'II', '8', 8, '', '', 401, 32, 'L', 154, 0, '', 1, '', '', 0, 0, 1, '');

-- The limits GetInnerLimit starts from, in litres: IMO and TDG read InnerMax for a packing instruction (P001: a
-- packaging holds at most 450 L) and PassLimits for an IBC (IBC02/IBC03: 3000 L; the code keeps it to 450); IATA
-- reads InnerMax for LTD QTY, where an inner receptacle holds no more than the package's Y limit (LTDLimit).
UPDATE Hazmat SET InnerMax = 450, PassLimits = 3000 WHERE RegType IN (3, 4);
UPDATE Hazmat SET InnerMax = LTDLimit WHERE RegType = 2;

-- The n.o.s. materials: the wizard asks for their technical name, which the papers print after the name.
UPDATE Hazmat SET NOS = 1 WHERE Material LIKE '%n.o.s.%';

-- The special provisions IATA (column M) and IMDG (column 6) set for these materials; their texts are in 20_seed.sql.
UPDATE Hazmat SET Special = 'A3' WHERE RegType = 2 AND HazmatID = 102;
UPDATE Hazmat SET Special = '163, 223, 367, 955' WHERE RegType = 3 AND HazmatID = 202;

INSERT INTO Hazmat_IMO_Packing (HazmatID, Instruction, InstructionType) VALUES
  (201, 'P001', 'PACKING'), (201, 'IBC02', 'IBC'), (201, 'T4', 'TANK'),
  (202, 'P001', 'PACKING'), (202, 'IBC03', 'IBC'), (202, 'T2', 'TANK'),
  (203, 'P001', 'PACKING'), (203, 'IBC02', 'IBC'), (203, 'T8', 'TANK');
INSERT INTO Hazmat_TDG_Packing (HazmatID, Instruction, InstructionType) VALUES
  (301, 'P001', 'PACKING'), (301, 'IBC02', 'IBC'), (301, 'T4', 'TANK'),
  (302, 'P001', 'PACKING'), (302, 'IBC02', 'IBC'), (302, 'T4', 'TANK'),
  (303, 'P001', 'PACKING'), (303, 'IBC02', 'IBC'), (303, 'T7', 'TANK');

-- The IATA packing instructions the materials name, for every UN number, with their glass (IP1) and plastic (IP2)
-- inner packaging limits.
INSERT INTO IATARegs (CodeID, UNID, NoInner, NoSingle, OperatorVar, StateVar, OuterPackagings, IP1, IP2) VALUES
  ('353', 'ALL', 0, 0, '', '', '4G 1A2', 5, 5), ('364', 'ALL', 0, 0, '', '', '4G 1A2', 60, 60),
  ('355', 'ALL', 0, 0, '', '', '4G 1A2', 60, 60), ('366', 'ALL', 0, 0, '', '', '4G 1A2', 220, 220),
  ('851', 'ALL', 0, 0, '', '', '4G 1A2', 1, 1), ('855', 'ALL', 0, 0, '', '', '4G 1A2', 30, 30),
  ('Y341', 'ALL', 0, 0, '', '', '4G 1A2', 1, 1), ('Y344', 'ALL', 0, 0, '', '', '4G 1A2', 10, 10),
  ('Y840', 'ALL', 0, 0, '', '', '4G 1A2', 0.5, 0.5);

-- TDG P001 for every UN number that names it (the TDG materials), as IMDG P001 (IMORegs in 20_seed.sql).
INSERT INTO TDGRegs (TDGRegsID, PackID, UNID, MetalLimit, GlassLimit, PlasticsLimit, NoInnerLimit) VALUES (1, 'P001', 'ALL', 40, 10, 30, 0);
INSERT INTO TDGRegsDetail (TDGRegsID, PackType, TypeOfPacking, PGI, PGII, PGIII, PGIOuterLimits, PGIIOuterLimits, PGIIIOuterLimits,
                           NoOuterLimit, OverRideInnerLimit)
  VALUES (1, '4G', 'C', 1, 1, 1, 75, 400, 400, 0, 0), (1, '1A', 'C', 1, 1, 1, 75, 400, 400, 0, 0);

-- The IATA materials' default inner packaging: the wizard's package step reads its quantity limit (CheckQuantityIATA)
-- by the chosen inner packaging's ID before the user picks one.
UPDATE Hazmat SET DefaultInner = 'IP1' WHERE RegType = 2;

-- Marine pollutants (49 CFR 172.101 Appendix B, IMDG Code): the wizard's technical names step offers them as the
-- technical name of a material marked a marine pollutant.
INSERT INTO MarinePollutants (Pollutant) VALUES ('Chlorpyrifos'), ('Dichlorvos'), ('Malathion');

-- Sulfuric acid may not go by the 49-CFR Air mode: clsValidShip refuses it there with its FORBIDDEN message.
INSERT INTO HazmatMode (RegType, ModeID, HazmatID) VALUES (1, 7, 3);

-- Zip codes the customer and company screens look up (ZipFind; 87 lists the ones a prefix matches).
INSERT INTO Zip (ZipNum, ZipCode, City, State, Country) VALUES
  (1, '17055', 'Mechanicsburg', 'PA', 'USA'), (2, '17050', 'Mechanicsburg', 'PA', 'USA'), (3, '17101', 'Harrisburg', 'PA', 'USA');
