-- clsValidShip reads a HazmatMode row as forbidding the material for that mode, so acetone (HazmatID 1) by ground
-- (mode 5) needs none: the seeded shipment by ground can be made.
DELETE FROM HazmatMode WHERE RegType = 1 AND ModeID = 5 AND HazmatID = 1;
-- Litres given in litres (clsChemical.UnitsAbbr reads the regulated unit of Units' abbreviation and unit here).
INSERT INTO Conversions (UnitUnit, Factor, RegUnits) SELECT 'LL', 1, 'L' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Conversions WHERE UnitUnit = 'LL');
