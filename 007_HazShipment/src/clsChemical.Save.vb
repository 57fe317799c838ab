Partial Public Class clsChemical

    ''' <summary>
    ''' Writes this material as its ShipChemical row (a new row when ChemicalID is 0; ChemicalID then
    ''' holds the new identity): the fields LoadChemical reads, with its regulation, placard and print columns;
    ''' then the package's labels.
    ''' </summary>
    Public Sub SaveChemical()
        ' The six flags start False. They are worked out fresh on each save and not read from
        ' stored values, so the saved placard and display columns follow the current class, mode,
        ' label codes and package state.
        Dim blnPlackard1, blnPlackard2, blnPlackard3, blnPlackard4, blnShowSpecBox, blnShowUN As Boolean
        ' Both flags come back already inverted, so True means show. For IMO the UN flag is never
        ' assigned inside ShowSpecBox, so the False passed here is flipped and saves as True.
        ShowSpecBox(blnShowSpecBox, blnShowUN)
        ' Each slot starts True and is cleared by label codes, exceptions and package exemptions.
        ' The company's limited-quantity setting goes in as v_blnLabelsLtd, which keeps slots 1 to
        ' 3 on in the DOT excepted branch for modes other than vessel, rail and aircraft.
        SetPlackards(blnPlackard1, blnPlackard2, blnPlackard3, blnPlackard4, Shipment.CompanyLTDQTY)
        ' What the papers print: the quantity with its units, and an n.o.s. material's technical name after its name.
        QtyAndUnits = Qty & " " & UnitsAbbr
        ' Replace matches Material only between ", " and ",", so a name with Material first or
        ' last is saved unchanged. Example: "Waste, Toluene, solid" with ProperName "X" becomes
        ' "Waste, Toluene (X), solid". A later save finds no ", Toluene," and leaves it as it is,
        ' so the technical name is never inserted twice.
        If NOS And Len(Trim(ProperName)) > 0 Then ShippingName = Replace(ShippingName, ", " & Material & ",", ", " & Material & " (" & ProperName & "),")
        ' SaveRow takes the table, the key column and its value, then column names and values in
        ' alternating pairs. ClassDOT is written to both Class and ClassDOT. ProperName goes to
        ' TechnicalName. Val turns a non-numeric InnerPackaging_RowID into 0. NoShippingPapers is
        ' called here with no arguments. The placard and show flags must be computed by the calls
        ' above before this point.
        SaveRow(Sys, "ShipChemical", "ChemicalID", ChemicalID, "ShipmentID", ShipmentID, "PackageID", PackageID, "RegType", Shipment.RegType,
            "HazMatID", HazmatID, "UNNum", UNNum, "Material", Material, "Class", ClassDOT, "Exceptions", Exceptions,
            "NoShippingPapers", NoShippingPapers(), "AddBasic", AddBasic, "ActivatorType", ActivatorType, "ActivatorWeight", ActivatorWeight,
            "BaseWeight", BaseWeight, "OrganicType", OrganicType, "AddExemptions", AddExemptions, "AddLTDQTYRadioActive", AddLTDQTYRadioActive,
            "AddMixture", AddMixture, "AddSolution", AddSolution, "AddSample", AddSample, "Shipping173_301", Shipping173_301, "Auth", Auth,
            "CapacitorWattHours", CapacitorWattHours, "Concentration", Concentration, "ConsumerDesc", ConsumerDesc, "Charges", Charges,
            "Dimensions", Dimensions, "DOTName", DOTName, "ExplosiveID", ExplosiveID, "ERAPTruckWeight", ERAPTruckWeight, "ERAPNumber", ERAPNumber,
            "ERAPNotRequired", ERAPNotRequired, "NoExplosiveReq", NoExplosiveReq, "ExtendedDesc", ExtendedDesc, "ExtendedUPS", ExtendedUPS,
            "FlashPoint", FlashPoint, "HazardZone", HazardZone, "HazardousWaste", HazardousWaste, "HazardousSubstance", HazardousSubstance,
            "HZones", HZones, "AirCargo", AirCargo, "IDGReferenceNumber", IDGReferenceNumber, "IMOInstruction", IMOInstruction, "IMOLTDQTY", IMOLTDQTY,
            "InhalationToxicity", InhalationToxicity, "InnerQty", InnerQty, "InnerPackID", InnerPackID, "InnerPackaging_RowID", Val(InnerPackaging_RowID),
            "Labels", Labels, "LTDQTY", LTDQTY, "Multiplier", Multiplier, "NonBulk", NonBulk, "NOS", NOS, "OK2ShipDelta", OK2ShipDelta,
            "OrganicID", OrganicID, "OrganicPackID", OrganicPackID, "OuterPackID", OuterPackID, "PKGroup", PKGroup, "TechnicalName", ProperName,
            "PreApproval", PreApproval, "ReverseLogistics", ReverseLogistics, "QFactor", QFactor, "Qty", Qty, "QtyAndUnits", QtyAndUnits,
            "RadioDesc", RadioDesc, "RadioActiveID", RadioActiveID, "RadioAddElement", RadioAddElement, "RadioCSI", RadioCSI, "RadioLabel", RadioLabel,
            "RadioFormType", RadioFormType, "RadioPack", RadioPack, "RadioPapers", RadioPapers, "RadioQty", RadioQty, "RadioQtySave", RadioQtySave,
            "RadioQtyUnitsSave", RadioQtyUnitsSave, "RadioType", RadioType, "RadioPhysicalForm", RadioPhysicalForm, "RadioPhysicalAmount", RadioPhysicalAmount,
            "RegUnits", RegUnits, "Rate", Rate, "RiskGroup4", RiskGroup4, "RQ", RQ, "NoRQ", NoRQ, "RQValue", RQValue, "ShipBulk", ShipBulk,
            "ShipNonBulk", ShipNonBulk, "ShipExc", ShipExc, "ShipMarine", ShipMarine, "ShippingName", ShippingName, "SRL", SRL,
            "SubRiskRadio1", SubRiskRadio1, "SubRiskRadio2", SubRiskRadio2, "Subsidiary1", Subsidiary1, "Subsidiary2", Subsidiary2,
            "TemplateName", TemplateName, "TotalVolume", TotalVolume, "TotalHazmat", TotalHazmat, "Transport", Transport, "UnitsAbbr", UnitsAbbr,
            "UPSDesc", UPSDesc, "UPSName", UPSName, "UPSPaperLabel1", UPSPaperLabel1, "UPSPaperLabel2", UPSPaperLabel2, "UPSPaperLabel3", UPSPaperLabel3,
            "UPSPaperLabel4", UPSPaperLabel4, "ValidChemical", ValidChemical, "Weight", Weight, "NetWeight", NetWeight, "NetWeightType", NetWeightType,
            "Volume", Volume, "LithiumType", LithiumType, "LithiumPosition", LithiumPosition, "LithiumCells", LithiumCells,
            "LithiumBatteries", LithiumBatteries, "LithiumPrototype", LithiumPrototype, "LithiumDamaged", LithiumDamaged,
            "LithiumContentCell", LithiumContentCell, "LithiumContentBattery", LithiumContentBattery, "LithiumWaste", LithiumWaste,
            "ClassDOT", ClassDOT, "SubRisk", SubRisk, "RadioLabelType", RadioLabelType, "RadioTypeDesc", RadioTypeDesc, "UseGrossWeight", UseGrossWeight,
            "UPSPackLimit", UPSPackLimit, "Plackard1", blnPlackard1, "Plackard2", blnPlackard2, "Plackard3", blnPlackard3, "Plackard4", blnPlackard4,
            "ShowSpecBox", blnShowSpecBox, "ShowUN", blnShowUN)
        ' Package labels are set only after the row is written, so a new row already holds its
        ' identity in ChemicalID by then.
        SetPackageLabels()
    End Sub

End Class
