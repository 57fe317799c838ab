' Assigning a hazmat ID loads one Hazmat table row for the shipment's current regulation type and
' copies its limits, flags, labels and packaging defaults onto the chemical. When the shipment has
' an older regulation type set, the incoming ID is first read as an ID of that older type and
' translated to the closest matching row under the current type. The load also writes into the
' shared Shipment and Package objects, filling their mode and outer pack when those are still
' unset, so RegType and OldRegType must be in place before the ID is assigned. ResetChemical
' clears the per-use values that a load leaves behind. Option Compare Text makes the = and <>
' string tests here ignore case, including the UN number, class and security flag checks.
Option Compare Text
Option Explicit On
Imports CommonSystem
Imports CommonDBLayer
Imports Haz_Shipment
Imports IxvaRio
Imports RenvoNia
Imports TorviLin
Partial Public Class clsChemical
    ''' <summary>
    ''' The getter only returns the stored ID and the setter does all the lookup work. Inside the
    ''' setter, reading HazmatID gives the assigned value, or the remapped value once remapping has
    ''' run.
    ''' </summary>
    Public Property HazmatID() As Long
        Get
            Return m_lngHazMatID
        End Get
        Set(ByVal Value As Long)
            Dim rstHazmat As Arrayset
            Dim rstHazmat2 As Arrayset
            Dim rstHazmat3 As Arrayset
            Dim strSQL As String
            ' Stored first because the SQL below reads the ID back through the HazmatID getter.
            m_lngHazMatID = Value
            ' Remapping runs only when an older regulation type is set. It tries looser and looser
            ' matches under the current RegType: Material alone, then UNNum with PKGroup and
            ' Class, then UNNum with PKGroup, then UNNum alone. The first non-empty result wins.
            ' If every match is empty the ID becomes 0. A failed query or a missing old row leaves
            ' the assigned value unchanged.
            If (Shipment.OldRegType > 0) Then
                rstHazmat2 = Nothing
                strSQL = "SELECT UNNum, PKGroup, Class, Material FROM Hazmat WHERE RegType = " & Shipment.OldRegType & " AND HazmatID = " & HazmatID
                ' Reads the assigned ID under the old RegType to get the UNNum, PKGroup, Class and
                ' Material that the later lookups match against. Each text value passes through
                ' ApConv before it is placed between quotes.
                If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat) = True) Then
                    If (rstHazmat.IsEmptySet() = False) Then
                        strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND Material = '" & ApConv(CStr(rstHazmat.DefField("Material").Value)) & "'"
                        If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat2) = True) Then
                            If (rstHazmat2.IsEmptySet() = False) Then
                                m_lngHazMatID = CLng(rstHazmat2.DefField("HazmatID").Value)
                            Else
                                ' Example: suppose no row under the current type has the old
                                ' Material, but one row shares the old UNNum, PKGroup and Class.
                                ' That row's HazmatID is taken here and the looser steps never
                                ' run.
                                strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & ApConv(CStr(rstHazmat.DefField("UNNum").Value)) & "' AND " & "PKGroup = '" & ApConv(CStr(rstHazmat.DefField("PKGroup").Value & "")) & "' AND Class = '" & ApConv(CStr(rstHazmat.DefField("Class").Value & "")) & "'"
                                If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat2) = True) Then
                                    If (rstHazmat2.IsEmptySet() = False) Then
                                        m_lngHazMatID = CLng(rstHazmat2.DefField("HazmatID").Value)
                                    Else
                                        strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & ApConv(CStr(rstHazmat.DefField("UNNum").Value)) & "' AND " & "PKGroup = '" & ApConv(CStr(rstHazmat.DefField("PKGroup").Value & "")) & "'"
                                        If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat2) = True) Then
                                            If (rstHazmat2.IsEmptySet() = False) Then
                                                m_lngHazMatID = CLng(rstHazmat2.DefField("HazmatID").Value)
                                            Else
                                                strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & ApConv(CStr(rstHazmat.DefField("UNNum").Value)) & "'"
                                                If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat2) = True) Then
                                                    If (rstHazmat2.IsEmptySet() = False) Then
                                                        m_lngHazMatID = CLng(rstHazmat2.DefField("HazmatID").Value)
                                                    Else
                                                        ' None of the four matches found a row, so 0 makes
                                                        ' the load below skip and clear UNNum.
                                                        m_lngHazMatID = 0
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Uses the possibly remapped ID. A zero or negative value clears UNNum and leaves
            ' every other field as it was.
            If (HazmatID > 0) Then
                strSQL = "SELECT * FROM HazMat WHERE RegType = " & Shipment.RegType & " AND HazMatID = " & HazmatID
                If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat) = True) Then
                    If (rstHazmat.IsEmptySet() = False) Then
                        With rstHazmat
                            ' UNNum is set first because the Air1/Air2 check and the Explosive
                            ' lookup below both read it.
                            UNNum = CStr(.DefField("UNNum").Value)
                            ShippingUnits = UCase(CStr(.DefField("ShippingUnits").Value))
                            ' Modes 304 and 305 read the UPS cargo limit column instead of the
                            ' general one. Either value is rounded to four decimals, so 2.123456
                            ' becomes 2.1235. This uses the mode as it stands before the
                            ' DefaultMode fill further down.
                            If ((Shipment.ModeID = 304) Or (Shipment.ModeID = 305)) Then
                                CargoLimits = Round(CDbl(.DefField("UPSCargoLimits").Value), 4)
                            Else
                                CargoLimits = Round(CDbl(.DefField("CargoLimits").Value), 4)
                            End If
                            PassLimits = Round(CDbl(.DefField("PassLimits").Value), 4)
                            ' Only under RegType 1 with ModeNum 7 is PassLimits replaced by Min of
                            ' itself and the UPSAirTotal column.
                            If (Shipment.RegType = 1) And (Shipment.ModeNum = 7) Then
                                PassLimits = Min(PassLimits, .DefField("UPSAirTotal").Value)
                            End If
                            ' Air1 and Air2 are set only for these two UN numbers. For any other
                            ' chemical they keep whatever values they already held.
                            If (UNNum = "ID8000" Or UNNum = "UN3316") Then
                                Air1 = CDbl(.DefField("AirGlass").Value)
                                Air2 = CDbl(.DefField("AirMetal").Value)
                            End If
                            AirCargo = CStr(.DefField("BulkShip").Value)
                            ' ClassDOT must be set here, before the class 7 test further down.
                            ClassDOT = CStr(.DefField("Class").Value)
                            DOTAir = CBool(.DefField("UPSDotAir").Value)
                            DOTGround = CBool(.DefField("UPSDotGround").Value)
                            Exceptions = CStr(.DefField("Exceptions").Value)
                            Explosive = CBool(.DefField("Explosive").Value)
                            ERAPLimit = CDbl(rstHazmat.DefField("ERAPLimit").Value)
                            FedExException = CBool(.DefField("FedExException").Value)
                            ' Columns read this way count any nonzero integer as true, rather than
                            ' going through CBool directly.
                            Forbidden = (CInt(.DefField("Forbidden").Value) <> 0)
                            ForbiddenPassShip = (CInt(.DefField("ForbiddenPassShip").Value) <> 0)
                            InhaleHazard = CBool(.DefField("InhaleHazard").Value)
                            InnerVolume = CLng(.DefField("InnerVolume").Value)
                            Label1 = CInt(.DefField("Label1").Value)
                            Label2 = CInt(.DefField("Label2").Value)
                            Label3 = CInt(.DefField("Label3").Value)
                            Label4 = CInt(.DefField("Label4").Value)
                            Labels = CStr(.DefField("Labels").Value)
                            LTDLimit = CDbl(.DefField("LTDLimit").Value)
                            UPSLTDLimit = CDbl(.DefField("UPSLTDLimit").Value)
                            LTDQTYRestrict = CStr(.DefField("LTDQTYRestrict").Value)
                            Marine = (CInt(.DefField("Marine").Value) <> 0)
                            Material = CStr(.DefField("Material").Value)
                            MaterialFullName = CStr(.DefField("MaterialFullName").Value)
                            MaxGrossWeight = CDbl(.DefField("MaxGrossWeight").Value)
                            MaxGrossWeightLTDQTY = CDbl(.DefField("MaxGrossWeightLTDQTY").Value)
                            NoFedEx = (CInt(.DefField("NoFedx").Value) <> 0)
                            NonBulk = CStr(.DefField("NonBulk").Value)
                            NOS = CBool(.DefField("NOS").Value)
                            ' NOSHazmatID is filled from the same NOS column as NOS.
                            NOSHazmatID = CBool(.DefField("NOS").Value)
                            'Code for restrictions by certain letter codes
                            NoUPSExc = (CInt(.DefField("NoUPSExc").Value) <> 0)
                            NoUPSExcAir = (CInt(.DefField("NoUPSExcAir").Value) <> 0)
                            NoUPSInternational = (CInt(.DefField("NoUPSInternational").Value) <> 0)
                            PKGroup = CStr(.DefField("PKGroup").Value)
                            ' EQValue is filled from the ProperName column. Empty or all-space
                            ' text falls back to E0.
                            EQValue = CStr(.DefField("ProperName").Value)
                            If (Len(Trim(EQValue)) = 0) Then
                                EQValue = "E0"
                            End If
                            ' ProperName and RQ are cleared on every load, as ResetChemical does,
                            ' so text from an earlier material does not carry over.
                            ProperName = ""
                            RQ = ""
                            ProvisionsUsed = CStr(.DefField("SpecialUsed").Value)
                            ' RQLimit is recomputed only when the class is not 7; for class 7 it
                            ' keeps its earlier value. Otherwise it starts at 0. It takes RQValue
                            ' from RQTable only when the row's RQID is positive and that lookup
                            ' returns a row.
                            If (ClassDOT <> "7") Then
                                RQLimit = 0
                                If (CInt(.DefField("RQID").Value) > 0) Then
                                    strSQL = "SELECT RQValue FROM RQTable WHERE RQID = " & .DefField("RQID").Value
                                    If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat3) = True) Then
                                        If (Not (rstHazmat3.IsEmptySet())) Then
                                            RQLimit = CDbl(CStr(rstHazmat3.DefField("RQValue").Value))
                                        End If
                                    End If
                                End If
                            End If
                            ShippingUnits = UCase(CStr(.DefField("ShippingUnits").Value))
                            Special = CStr(.DefField("Special").Value)
                            SpecialDefault = CBool(.DefField("SpecialDefault").Value)
                            Subsidiary1 = CStr(.DefField("Subsidiary").Value)
                            Subsidiary2 = CStr(.DefField("Subsidiary2").Value)
                            TruckMax = CDbl(.DefField("InnerMax").Value)
                            UPS1 = CDbl(.DefField("UPSAirLimit").Value)
                            UPS2 = CDbl(.DefField("UPSAirLimit2").Value)
                            UPSAirTotal = CDbl(.DefField("UPSAirTotal").Value)
                            UPSNoAir = (CInt(.DefField("UPSNoAir").Value) <> 0)
                            UPSNoAirLTDQTY = (CInt(.DefField("UPSNoAirLTDQTY").Value) <> 0)
                            UPSInner = CDbl(.DefField("UPSInnerMax").Value)
                            UPSDotAir = (CInt(.DefField("UPSDotAir").Value) <> 0)
                            UPSDotGround = (CInt(.DefField("UPSDotGround").Value) <> 0)
                            UPSNone = CBool(.DefField("UPSNone").Value)
                            UPSOnly = CBool(.DefField("UPSOnly").Value)
                            UseType5 = (CInt(.DefField("UPSType5").Value) <> 0)
                            UseGrossWeight = (CInt(.DefField("UseGrossWeight").Value) <> 0)
                            UseGrossWeightCargo = (CInt(.DefField("UseGrossWeightCargo").Value) <> 0)
                            UseGrossWeightLTDQTY = (CInt(.DefField("UseGrossWeightLTDQTY").Value) <> 0)
                            UseGrossWeightUPSLTDQTY = (CInt(.DefField("UseGrossWeightUPSLTDQTY").Value) <> 0)
                            UseGrossWeightUPSPass = (CInt(.DefField("UseGrossWeightUPSPass").Value) <> 0)
                            UseGrossWeightUPSCargo = (CInt(.DefField("UseGrossWeightUPSCargo").Value) <> 0)
                            AirG = (CInt(.DefField("AirG").Value) <> 0)
                            CargoG = (CInt(.DefField("CargoG").Value) <> 0)
                            LTDQTYVolume = CDbl(.DefField("Volume").Value)
                            LTDQTYVolumeAir = CDbl(.DefField("VolumeAir").Value)
                            ' The UPS outer pack limit and unit are fixed values, not read from
                            ' the row.
                            UPSOuterPackLimit = "70"
                            UPSShipUnit = "LBS"
                            UPSPackLimit = 0
                            ' UPSPackLimit keeps the column value only when it is strictly between
                            ' 0 and 999. For example, 50 is kept, while 0, 999 or 1200 leave it at
                            ' 0.
                            If (CObj(.DefField("UPSPackLimit").Value) > 0) And (CObj(.DefField("UPSPackLimit").Value) < 999) Then
                                UPSPackLimit = CDbl(.DefField("UPSPackLimit").Value)
                            End If
                            TruckLimit = CDbl(.DefField("TruckLimit").Value)
                            UPSTruckTotal = CDbl(.DefField("UPSTruckTotal").Value)
                            Wet = (CInt(.DefField("Wet").Value) <> 0)
                            ' ExplosiveID is taken from the row only when it is blank, so a value
                            ' set before the ID is assigned survives the load.
                            If (Len(Trim(ExplosiveID)) = 0) Then
                                ExplosiveID = CStr(.DefField("ExplosiveID").Value)
                            End If
                            ' Writes into the shared Shipment: a mode of 0 is replaced by the
                            ' material's default mode, and later readers of ModeID see that value.
                            If (Shipment.ModeID = 0) Then
                                Shipment.ModeID = CLng(.DefField("DefaultMode").Value)
                            End If
                            ' A default inner pack applies only when the row names one and no
                            ' inner pack is chosen yet.
                            If (Len(Trim(CStr(.DefField("DefaultInner").Value))) > 0 And (Len(Trim(InnerPackID)) = 0)) Then
                                ' With the GLOBAL security flag, the row's default is not used.
                                ' Instead, the company's single-pack InnerPackaging row for this
                                ' RegType is looked up in the common database, not the hazmat one,
                                ' and its RowID is stored. If there is no match, nothing is set.
                                If (Sys.objSecurity.Flags = "GLOBAL") Then
                                    'Get a Single Pack as the inner pack
                                    Dim objRstPack As Arrayset
                                    strSQL = "SELECT RowID FROM InnerPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND SinglePack <> 0"
                                    If (Sys.objCommonDB.OpenArraySet(strSQL, objRstPack) = True) Then
                                        If (Not (objRstPack.IsEmptySet())) Then
                                            InnerPackaging_RowID = CType(objRstPack.DefField("RowID").Value, String)
                                        End If
                                    End If
                                Else
                                    ' Both the property and its backing field receive the row's
                                    ' default inner pack.
                                    InnerPackID = CStr(.DefField("DefaultInner").Value)
                                    m_strInnerPackID = CStr(.DefField("DefaultInner").Value)
                                End If
                            End If
                            ' InnerQty goes back to 1 on every load, matching ResetChemical.
                            InnerQty = 1
                            DefaultOuterPackID = CLng(.DefField("DefaultOuter").Value)
                            ' The outer pack is chosen in this order. First, the row's
                            ' DefaultOuter is written to both when it is positive and the Package
                            ' has none. Next, 12 is written to both when neither has one. Last,
                            ' the chemical copies the Package's outer pack when it lacks its own.
                            ' In any other combination nothing changes.
                            If ((CObj(.DefField("DefaultOuter").Value) > 0) And (Package.OuterPackID = 0)) Then
                                OuterPackID = CLng(.DefField("DefaultOuter").Value)
                                Package.OuterPackID = CLng(.DefField("DefaultOuter").Value)
                            ElseIf ((OuterPackID = 0) And (Package.OuterPackID = 0)) Then
                                OuterPackID = 12
                                Package.OuterPackID = 12
                            ElseIf ((OuterPackID = 0) And (Package.OuterPackID > 0)) Then
                                OuterPackID = Package.OuterPackID
                            End If
                            UnitsAbbr = CStr(.DefField("ShippingUnits").Value)
                            PackingInstructions = ""
                            ' PackingInstructions stays empty unless the Explosive table has a row
                            ' for this UNNum. rstHazmat2 is reused for this query.
                            strSQL = "SELECT PackMethod FROM Explosive WHERE Explosive.UNNum = '" & ApConv(UNNum) & "'"
                            If (Sys.objHazCommonDB.OpenArraySet(strSQL, rstHazmat2) = True) Then
                                If (Not (rstHazmat2.IsEmptySet())) Then
                                    PackingInstructions = CStr(rstHazmat2.DefField("PackMethod").Value)
                                End If
                            End If
                        End With
                    Else
                        ' The ID has no row under the current RegType, so it is reset to 0 and no
                        ' fields are loaded.
                        m_lngHazMatID = 0
                    End If
                End If
            Else
                UNNum = ""
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clears ProperName, RQ and Qty and sets InnerQty back to 1. The material data loaded through
    ''' HazmatID stays in place.
    ''' </summary>
    Public Sub ResetChemical()
        'Resets a Chemical to original state
        ProperName = ""
        RQ = ""
        Qty = 0
        InnerQty = 1
    End Sub
End Class
