' Derives hazard-rule flags for a shipped chemical and fills its properties from its stored
' ShipChemical row. The concentration and organic checks read the chemical's current UNNum,
' ClassDOT, NOS and Material, so LoadChemical calls IsOrganic only after ClassDOT has been loaded.
' LoadChemical copies columns into properties, but for several fields it keeps the existing value
' when the stored one is blank or a condition fails. During some imports it also shifts the
' packing flags and looks up an IMO instruction from a second database. RadioActiveLabel maps the
' loaded Transport and SRL values to a label tier.
Imports CommonDBLayer
Imports CommonSystem
Imports Haz_Shipment.clsShipment
Imports HazShipper
Imports TorviLin

Partial Public Class clsChemical

    ''' <summary>
    ''' True only when the shipment's ModeID is 12 and UNNum is one of the same three codes
    ''' GetConcentration accepts; any other mode gives False even for those codes.
    ''' </summary>
    Public Function GetFedExConcentration() As Boolean
        GetFedExConcentration = (Shipment.ModeID = 12) And ((UNNum = "UN2031") Or (UNNum = "UN1796") Or (UNNum = "UN1826"))
    End Function

    ''' <summary>
    ''' Exact string match against three UN codes with no mode check; e.g. UNNum "UN1796" gives
    ''' True, "UN 1796" gives False.
    ''' </summary>
    Public Function GetConcentration() As Boolean
        GetConcentration = (UNNum = "UN2031") Or (UNNum = "UN1796") Or (UNNum = "UN1826")
    End Function

    ''' <summary>
    ''' Reads only NOS, ClassDOT and Material, so its result depends on those being set first;
    ''' LoadChemical relies on this when deciding whether to load the subsidiary fields.
    ''' </summary>
    Public Function IsOrganic() As Boolean
        Dim Found As Boolean = False
        ' Non-NOS entries are never organic, whatever their class.
        If NOS Then
            ' Left returns the whole string when Material is shorter than 13 characters. Example:
            ' NOS set, ClassDOT "4.1", Material "Self-reactive solid" gives True, while ClassDOT
            ' "5.2" gives True for any Material.
            If (ClassDOT = "4.1" And Left(UCase(Material), 13) = "SELF-REACTIVE") Or ClassDOT = "5.2" Then Found = True
        End If
        IsOrganic = Found
    End Function

    Public Sub LoadChemical()
        Dim strSQL As String, rs As Arrayset
        ' ChemicalID must already be set; it is concatenated into the query as text.
        strSQL = "SELECT * FROM ShipChemical WHERE ChemicalID = " & CStr(ChemicalID)
        ' When the query fails no property is touched, so the object keeps whatever values it had
        ' before the call.
        If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
            With rs
                ShipmentID = .DefField("ShipmentID").Value
                PackageID = .DefField("PackageID").Value
                HazmatID = .DefField("HazMatID").Value
                ' Special2 has no column read here and is cleared on every successful load.
                Special2 = ""
                AddBasic = .DefField("AddBasic").Value
                ActivatorType = .DefField("ActivatorType").Value
                ActivatorWeight = .DefField("ActivatorWeight").Value
                BaseWeight = .DefField("BaseWeight").Value
                OrganicType = .DefField("OrganicType").Value
                ' Numeric flag columns become Booleans by comparing with zero, so any non-zero
                ' stored value reads as True.
                AddExemptions = .DefField("AddExemptions").Value <> 0
                AddLTDQTYRadioActive = .DefField("AddLTDQTYRadioActive").Value <> 0
                AddMixture = .DefField("AddMixture").Value <> 0
                AddSolution = .DefField("AddSolution").Value <> 0
                AddSample = .DefField("AddSample").Value <> 0
                Shipping173_301 = .DefField("Shipping173_301").Value <> 0
                Auth = .DefField("Auth").Value
                CapacitorWattHours = .DefField("CapacitorWattHours").Value
                ' During import the class already on the object wins; otherwise the stored class
                ' replaces it only when it is non-blank after trimming. This must run before the
                ' PKGroup and IsOrganic checks below, which read ClassDOT.
                If Not Shipment.Importing Then ClassDOT = CStr(IIf(Len(Trim(CStr(.DefField("Class").Value))) > 0, .DefField("Class").Value, ClassDOT))
                Concentration = .DefField("Concentration").Value
                ConsumerDesc = .DefField("ConsumerDesc").Value
                Charges = .DefField("Charges").Value
                Dimensions = .DefField("Dimensions").Value
                DOTName = .DefField("DOTName").Value
                ExplosiveID = .DefField("ExplosiveID").Value
                ERAPTruckWeight = .DefField("ERAPTruckWeight").Value
                ERAPNumber = .DefField("ERAPNumber").Value
                ERAPNotRequired = .DefField("ERAPNotRequired").Value <> 0
                NoExplosiveReq = .DefField("NoExplosiveReq").Value <> 0
                ExtendedDesc = .DefField("ExtendedDesc").Value
                ExtendedUPS = .DefField("ExtendedUPS").Value
                FlashPoint = .DefField("FlashPoint").Value
                HazardZone = .DefField("HazardZone").Value
                HazardousWaste = .DefField("HazardousWaste").Value
                HazardousSubstance = .DefField("HazardousSubstance").Value
                HZones = .DefField("HZones").Value
                ' AirCargo, like NonBulk below, is overwritten only when GetAuth() is true and the
                ' stored value is non-blank; otherwise the current value stays.
                If GetAuth() Then AirCargo = CStr(IIf(Len(Trim(CStr(.DefField("AirCargo").Value))) > 0, .DefField("AirCargo").Value, AirCargo))
                IDGReferenceNumber = .DefField("IDGReferenceNumber").Value
                IMOInstruction = .DefField("IMOInstruction").Value
                IMOLTDQTY = .DefField("IMOLTDQTY").Value <> 0
                InhalationToxicity = .DefField("InhalationToxicity").Value
                InnerQty = .DefField("InnerQty").Value
                InnerPackID = .DefField("InnerPackID").Value
                InnerPackaging_RowID = .DefField("InnerPackaging_RowID").Value
                Labels = .DefField("Labels").Value
                LTDQTY = .DefField("LTDQTY").Value
                Multiplier = .DefField("Multiplier").Value

                If GetAuth() Then NonBulk = CStr(IIf(Len(Trim(CStr(.DefField("NonBulk").Value))) > 0, .DefField("NonBulk").Value, NonBulk))
                ' The stored NOS can switch this flag on but never off: once m_blnNOS is True it
                ' stays True across loads.
                If Not m_blnNOS Then m_blnNOS = .DefField("NOS").Value
                OK2ShipDelta = .DefField("OK2ShipDelta").Value <> 0
                OrganicID = .DefField("OrganicID").Value
                OrganicPackID = .DefField("OrganicPackID").Value
                OuterPackID = .DefField("OuterPackID").Value
                ' PKGroup is restored only for these three UN codes or class "7". Len is taken
                ' without trimming, so a stored value made of spaces still replaces it.
                If UNNum = "UN3316" Or UNNum = "UN3269" Or UNNum = "UN3527" Or ClassDOT = "7" Then
                    PKGroup = CStr(IIf(Len(.DefField("PKGroup").Value) > 0, .DefField("PKGroup").Value, PKGroup))
                End If
                ' ProperName takes the stored technical name only for NOS entries whose UNNum is
                ' not "IMO", and only when that name is non-blank.
                If NOS And Not UNNum = "IMO" Then
                    If Len(Trim(CStr(.DefField("TechnicalName").Value))) > 0 Then ProperName = .DefField("TechnicalName").Value
                End If
                PreApproval = .DefField("PreApproval").Value <> 0
                ReverseLogistics = .DefField("ReverseLogistics").Value <> 0
                QFactor = .DefField("QFactor").Value
                Qty = .DefField("Qty").Value
                QtyAndUnits = .DefField("QtyAndUnits").Value
                RadioDesc = .DefField("RadioDesc").Value
                RadioActiveID = .DefField("RadioActiveID").Value
                RadioAddElement = .DefField("RadioAddElement").Value
                RadioCSI = .DefField("RadioCSI").Value
                RadioLabel = .DefField("RadioLabel").Value
                RadioFormType = .DefField("RadioFormType").Value
                RadioPack = .DefField("RadioPack").Value
                RadioPapers = .DefField("RadioPapers").Value
                RadioQty = .DefField("RadioQty").Value
                RadioQtySave = .DefField("RadioQtySave").Value
                RadioQtyUnitsSave = .DefField("RadioQtyUnitsSave").Value
                RadioType = .DefField("RadioType").Value
                RadioPhysicalForm = .DefField("RadioPhysicalForm").Value
                RadioPhysicalAmount = .DefField("RadioPhysicalAmount").Value
                RegUnits = .DefField("RegUnits").Value
                Rate = .DefField("Rate").Value
                RiskGroup4 = .DefField("RiskGroup4").Value
                RQ = .DefField("RQ").Value
                NoRQ = .DefField("NoRQ").Value <> 0
                RQValue = .DefField("RQValue").Value

                ShipBulk = .DefField("ShipBulk").Value <> 0
                ShipNonBulk = .DefField("ShipNonBulk").Value <> 0
                ShipExc = .DefField("ShipExc").Value <> 0
                ShipMarine = .DefField("ShipMarine").Value <> 0
                ShippingName = .DefField("ShippingName").Value
                SRL = .DefField("SRL").Value
                SubRiskRadio1 = .DefField("SubRiskRadio1").Value
                SubRiskRadio2 = .DefField("SubRiskRadio2").Value
                ' IsOrganic reads ClassDOT as set above; when it returns False both subsidiary
                ' fields keep their prior values.
                If IsOrganic() Then
                    Subsidiary1 = .DefField("Subsidiary1").Value
                    Subsidiary2 = .DefField("Subsidiary2").Value
                End If
                TemplateName = .DefField("TemplateName").Value
                TotalVolume = .DefField("TotalVolume").Value
                TotalHazmat = .DefField("TotalHazmat").Value
                Transport = .DefField("Transport").Value
                UnitsAbbr = .DefField("UnitsAbbr").Value
                UPSDesc = .DefField("UPSDesc").Value
                UPSName = .DefField("UPSName").Value
                UPSPaperLabel1 = .DefField("UPSPaperLabel1").Value
                UPSPaperLabel2 = .DefField("UPSPaperLabel2").Value
                UPSPaperLabel3 = .DefField("UPSPaperLabel3").Value
                UPSPaperLabel4 = .DefField("UPSPaperLabel4").Value
                ValidChemical = .DefField("ValidChemical").Value <> 0
                Weight = .DefField("Weight").Value
                NetWeight = .DefField("NetWeight").Value
                NetWeightType = .DefField("NetWeightType").Value
                Volume = .DefField("Volume").Value
                LithiumType = .DefField("LithiumType").Value
                LithiumPosition = .DefField("LithiumPosition").Value
                LithiumCells = .DefField("LithiumCells").Value
                LithiumBatteries = .DefField("LithiumBatteries").Value
                LithiumPrototype = .DefField("LithiumPrototype").Value <> 0
                LithiumDamaged = .DefField("LithiumDamaged").Value <> 0
                LithiumContentCell = .DefField("LithiumContentCell").Value
                LithiumContentBattery = .DefField("LithiumContentBattery").Value
                LithiumWaste = .DefField("LithiumWaste").Value
                ' Runs only on import under RegType 3 or 4 when the row gave no IMO instruction.
                ' IMOLTDQTY is re-derived from whether the LTDQTY column is non-blank, replacing
                ' the value set earlier.
                If Shipment.Importing And (Shipment.RegType = 3 Or Shipment.RegType = 4) And Len(IMOInstruction) = 0 Then
                    Dim rsInst As Arrayset = Nothing
                    Const IMO_INSTRUCTION_FIELD As String = "Instruction"
                    Dim strSQLInst As String
                    IMOInstruction = .DefField("IMOInstruction").Value
                    IMOLTDQTY = Len(Trim(CStr(.DefField("LTDQTY").Value))) > 0

                    ' For OldRegType 1 or 2, only the first set flag in the order Exc, NonBulk,
                    ' Bulk moves one step down, and the others stay. Example: ShipNonBulk and
                    ' ShipBulk both True become ShipExc and ShipBulk True with ShipNonBulk False.
                    If Shipment.OldRegType = 1 Or Shipment.OldRegType = 2 Then
                        If ShipExc Then
                            IMOLTDQTY = True
                            ShipExc = False
                        ElseIf ShipNonBulk Then
                            ShipExc = True
                            ShipNonBulk = False
                        ElseIf ShipBulk Then
                            ShipNonBulk = True
                            ShipBulk = False
                        End If
                    End If

                    ' The first true flag picks the instruction type: Exc uses PACKING, NonBulk
                    ' uses IBC, Bulk uses TANKI. With no flag set, or a failed or empty query,
                    ' IMOInstruction keeps its loaded value. These lookups go through
                    ' objHazCommonDB, not the connection used for the main row.
                    If ShipExc Then
                        ' The descending sort puts the greatest Instruction value first, and that
                        ' row's value is the one taken.
                        strSQLInst = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'PACKING' ORDER BY Instruction DESC"
                        If Sys.objHazCommonDB.OpenArraySet(strSQLInst, rsInst) Then
                            If Not rsInst.IsEmptySet Then IMOInstruction = rsInst.DefField(IMO_INSTRUCTION_FIELD).Value
                        End If
                    ElseIf ShipNonBulk Then
                        strSQLInst = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'IBC' ORDER BY Instruction DESC"
                        If Sys.objHazCommonDB.OpenArraySet(strSQLInst, rsInst) Then
                            If Not rsInst.IsEmptySet Then IMOInstruction = rsInst.DefField(IMO_INSTRUCTION_FIELD).Value
                        End If
                    ElseIf ShipBulk Then
                        strSQLInst = "SELECT Instruction FROM Hazmat_IMO_Packing WHERE HazmatID = " & HazmatID & " AND InstructionType = 'TANKI' ORDER BY Instruction DESC"
                        If Sys.objHazCommonDB.OpenArraySet(strSQLInst, rsInst) Then
                            If Not rsInst.IsEmptySet Then IMOInstruction = rsInst.DefField(IMO_INSTRUCTION_FIELD).Value
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    Public Function RadioActiveLabel() As RadioActiveLabelType
        ' Branches run from the most severe tier down, so the first match wins. Example: Transport
        ' 0.5 with SRL 60 gives YellowIII through the SRL test, not YellowII.
        If Transport > 10 Or SRL > 200 Then
            RadioActiveLabel = RadioActiveLabelType.YellowIIIExclusive
        ElseIf (Transport > 1 And Transport <= 10) Or SRL > 50 Then
            RadioActiveLabel = RadioActiveLabelType.YellowIII
        ElseIf (Transport > 0 And Transport <= 1) Or SRL > 0.5 Then
            RadioActiveLabel = RadioActiveLabelType.YellowII
        Else
            ' Reached when Transport is zero or negative and SRL is at or below 0.5.
            RadioActiveLabel = RadioActiveLabelType.WhiteI
        End If
    End Function


End Class
