' Loads a hazardous-material record and copies its columns into the chemical's properties whenever
' HazmatID is assigned. When Shipment.OldRegType is positive, the incoming ID is first remapped to
' a row under Shipment.RegType: by the same material name, then by looser UN number, packing group
' and class matches, and finally 0. The resulting ID selects a Hazmat row that fills dozens of
' properties, with side lookups for the reportable quantity and the explosive packing method.
' Default inner and outer packaging are written both to the chemical and to the shared Package.
' The setter reads Shipment.RegType, OldRegType, ModeID and Package, so these must be set before
' the ID is assigned.
Imports CommonDBLayer
Imports Haz_Shipment.General

Partial Public Class clsChemical

    ''' <summary>
    ''' Reading the property back can give a different value than was assigned, because the setter
    ''' may replace it with a remapped ID or with 0.
    ''' </summary>
    Public Property HazmatID As Long
        Get
            Return m_lngHazMatID
        End Get
        Set(ByVal value As Long)
            Dim rs As Arrayset
            Dim rsAlt As Arrayset
            Dim rsEXP As Arrayset
            Dim rsLtd As Arrayset
            Dim rsInner As Arrayset
            Dim strSQL As String

            ' The value is stored first so that the HazmatID getter used in the queries below
            ' returns the incoming ID.
            m_lngHazMatID = value

            ' Without an old regulation type, the incoming ID is used unchanged under the current
            ' RegType.
            If Shipment.OldRegType > 0 Then
                rsAlt = Nothing
                strSQL = "SELECT UNNum, PKGroup, Class, Material FROM Hazmat WHERE RegType = " & Shipment.OldRegType & " AND HazmatID = " & HazmatID
                ' If the old row is missing, the incoming ID is kept and the load below looks it
                ' up directly under the new RegType.
                If Sys.objHazCommonDB.OpenArraySet(strSQL, rs) AndAlso Not rs.IsEmptySet Then
                    ' The first and most exact match is the same material name under the new
                    ' RegType. Each text value placed between quotes goes through Utility.ApConv.
                    strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND Material = '" & Utility.ApConv(rs("Material").Value) & "'"
                    If Sys.objHazCommonDB.OpenArraySet(strSQL, rsAlt) AndAlso Not rsAlt.IsEmptySet Then
                        m_lngHazMatID = rsAlt("HazmatID").Value
                    Else
                        ' The second match uses the same UN number, packing group and class.
                        ' Appending "" lets an empty packing group or class still build a
                        ' comparable literal.
                        strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & Utility.ApConv(rs("UNNum").Value) & "' AND " &
                                 "PKGroup = '" & Utility.ApConv(rs("PKGroup").Value & "") & "' AND Class = '" & Utility.ApConv(rs("Class").Value & "") & "'"
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, rsAlt) AndAlso Not rsAlt.IsEmptySet Then
                            m_lngHazMatID = rsAlt("HazmatID").Value
                        Else
                            ' The third match drops the class. For example, a material renamed
                            ' between regimes but keeping its UN number and packing group is still
                            ' found here.
                            strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & Utility.ApConv(rs("UNNum").Value) & "' AND " &
                                     "PKGroup = '" & Utility.ApConv(rs("PKGroup").Value & "") & "'"
                            If Sys.objHazCommonDB.OpenArraySet(strSQL, rsAlt) AndAlso Not rsAlt.IsEmptySet Then
                                m_lngHazMatID = rsAlt("HazmatID").Value
                            Else
                                ' The last match uses the UN number alone, and the first row
                                ' returned wins.
                                strSQL = "SELECT HazmatID FROM Hazmat WHERE RegType = " & Shipment.RegType & " AND UNNum = '" & Utility.ApConv(rs("UNNum").Value) & "'"
                                If Sys.objHazCommonDB.OpenArraySet(strSQL, rsAlt) AndAlso Not rsAlt.IsEmptySet Then
                                    m_lngHazMatID = rsAlt("HazmatID").Value
                                Else
                                    ' With no match at all, the ID becomes 0, so the load below is
                                    ' skipped and UNNum is cleared.
                                    m_lngHazMatID = 0
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This test reads the getter, so it sees the remapped ID and not the assigned value.
            If HazmatID > 0 Then
                strSQL = "SELECT * FROM HazMat WHERE RegType = " & Shipment.RegType & " AND HazMatID = " & HazmatID
                If Sys.objHazCommonDB.OpenArraySet(strSQL, rs) AndAlso Not rs.IsEmptySet Then
                    With rs
                        UNNum = .DefField("UNNum").Value
                        ShippingUnits = UCase(.DefField("ShippingUnits").Value)
                        ' Mode IDs 304 and 305 take the UPSCargoLimits column instead. Both
                        ' columns are rounded to 4 decimals. ModeID is read here before it may be
                        ' filled from DefaultMode further down.
                        If Shipment.ModeID = 304 Or Shipment.ModeID = 305 Then
                            CargoLimits = Utility.Round(.DefField("UPSCargoLimits").Value, 4)
                        Else
                            CargoLimits = Utility.Round(.DefField("CargoLimits").Value, 4)
                        End If
                        PassLimits = Utility.Round(.DefField("PassLimits").Value, 4)
                        If (Shipment.RegType = 1) And (Shipment.ModeNum = 7) Then   'Limit Passenger Ground to UPS Air Total Limit
                            ' For example, with PassLimits 30 and UPSAirTotal 25, the passenger
                            ' limit becomes 25.
                            PassLimits = Utility.Min(PassLimits, .DefField("UPSAirTotal").Value)
                        End If
                        ' Air1 and Air2 are set only for these two UN numbers; for any other
                        ' material they keep whatever an earlier assignment left.
                        If UNNum = "ID8000" Or UNNum = "UN3316" Then
                            Air1 = .DefField("AirGlass").Value
                            Air2 = .DefField("AirMetal").Value
                        End If
                        AirCargo = .DefField("BulkShip").Value
                        ClassDOT = .DefField("Class").Value
                        DOTAir = .DefField("UPSDotAir").Value
                        DOTGround = .DefField("UPSDotGround").Value
                        Exceptions = .DefField("Exceptions").Value
                        Explosive = .DefField("Explosive").Value
                        ERAPLimit = rs("ERAPLimit").Value
                        FedExException = .DefField("FedExException").Value
                        ' In the flag columns, any nonzero value counts as true.
                        Forbidden = (.DefField("Forbidden").Value <> 0)
                        ForbiddenPassShip = (.DefField("ForbiddenPassShip").Value <> 0)
                        InhaleHazard = .DefField("InhaleHazard").Value
                        InnerVolume = .DefField("InnerVolume").Value
                        Label1 = .DefField("Label1").Value
                        Label2 = .DefField("Label2").Value
                        Label3 = .DefField("Label3").Value
                        Label4 = .DefField("Label4").Value
                        Labels = .DefField("Labels").Value
                        LTDLimit = .DefField("LTDLimit").Value
                        UPSLTDLimit = .DefField("UPSLTDLimit").Value
                        LTDQTYRestrict = .DefField("LTDQTYRestrict").Value
                        Marine = (.DefField("Marine").Value <> 0)
                        Material = .DefField("Material").Value
                        ' The proper shipping name the papers and package marks print beside the UN number
                        DOTName = Material : UPSName = Material
                        MaterialFullName = .DefField("MaterialFullName").Value
                        MaxGrossWeight = .DefField("MaxGrossWeight").Value
                        MaxGrossWeightLTDQTY = .DefField("MaxGrossWeightLTDQTY").Value
                        NoFedEx = (.DefField("NoFedx").Value <> 0)
                        NonBulk = .DefField("NonBulk").Value
                        NOS = .DefField("NOS").Value
                        ' NOS and NOSHazmatID are both taken from the same NOS column.
                        NOSHazmatID = .DefField("NOS").Value
                        NoUPSExc = (.DefField("NoUPSExc").Value <> 0)
                        NoUPSExcAir = (.DefField("NoUPSExcAir").Value <> 0)
                        NoUPSInternational = (.DefField("NoUPSInternational").Value <> 0)
                        PKGroup = .DefField("PKGroup").Value
                        ' EQValue is read from the ProperName column; a blank value defaults to
                        ' "E0".
                        EQValue = .DefField("ProperName").Value
                        If Len(Trim(EQValue)) = 0 Then
                            EQValue = "E0"
                        End If
                        ' ProperName and RQ are cleared, just as ResetChemical clears them.
                        ProperName = ""
                        RQ = ""
                        ProvisionsUsed = .DefField("SpecialUsed").Value
                        ' For class 7, RQLimit is not touched and keeps its previous value.
                        If ClassDOT <> "7" Then
                            RQLimit = 0
                            ' The RQ value is looked up only for a positive RQID; a missing
                            ' RQTable row leaves the limit at 0.
                            If .DefField("RQID").Value > 0 Then
                                strSQL = "SELECT RQValue FROM RQTable WHERE RQID = " & .DefField("RQID").Value
                                If Sys.objHazCommonDB.OpenArraySet(strSQL, rsLtd) Then
                                    If Not rsLtd.IsEmptySet Then
                                        RQLimit = rsLtd("RQValue").Value
                                    End If
                                End If
                            End If
                        End If
                        ShippingUnits = UCase(.DefField("ShippingUnits").Value)
                        Special = .DefField("Special").Value
                        SpecialDefault = (.DefField("SpecialDefault").Value <> 0)
                        Subsidiary1 = .DefField("Subsidiary").Value
                        Subsidiary2 = .DefField("Subsidiary2").Value
                        ' The basic description the papers print: UN number, name, class (with
                        ' its subsidiary risk) and packing group, e.g. "UN1090, Acetone, 3, PG II".
                        ShippingName = UNNum & ", " & Material & ", " & ClassDOT &
                            IIf(Len(Trim(Subsidiary1 & "")) > 0, " (" & Subsidiary1 & ")", "") &
                            IIf(Len(Trim(PKGroup & "")) > 0, ", PG " & PKGroup, "")
                        TruckMax = .DefField("InnerMax").Value
                        UPS1 = .DefField("UPSAirLimit").Value
                        UPS2 = .DefField("UPSAirLimit2").Value
                        UPSAirTotal = .DefField("UPSAirTotal").Value
                        UPSNoAir = (.DefField("UPSNoAir").Value <> 0)
                        UPSNoAirLTDQTY = (.DefField("UPSNoAirLTDQTY").Value <> 0)
                        UPSInner = .DefField("UPSInnerMax").Value
                        UPSDotAir = (.DefField("UPSDotAir").Value <> 0)
                        UPSDotGround = (.DefField("UPSDotGround").Value <> 0)
                        UPSNone = .DefField("UPSNone").Value
                        UPSOnly = .DefField("UPSOnly").Value
                        UseType5 = (.DefField("UPSType5").Value <> 0)
                        UseGrossWeight = (.DefField("UseGrossWeight").Value <> 0)
                        UseGrossWeightCargo = (.DefField("UseGrossWeightCargo").Value <> 0)
                        UseGrossWeightLTDQTY = (.DefField("UseGrossWeightLTDQTY").Value <> 0)
                        UseGrossWeightUPSLTDQTY = (.DefField("UseGrossWeightUPSLTDQTY").Value <> 0)
                        UseGrossWeightUPSPass = (.DefField("UseGrossWeightUPSPass").Value <> 0)
                        UseGrossWeightUPSCargo = (.DefField("UseGrossWeightUPSCargo").Value <> 0)
                        AirG = (.DefField("AirG").Value <> 0)
                        CargoG = (.DefField("CargoG").Value <> 0)
                        LTDQTYVolume = .DefField("Volume").Value
                        LTDQTYVolumeAir = .DefField("VolumeAir").Value

                        ' Fixed UPS outer-package values of "70" and "LBS" are applied to every
                        ' material.
                        UPSOuterPackLimit = "70"
                        UPSShipUnit = "LBS"
                        UPSPackLimit = 0
                        ' Only values strictly between 0 and 999 are accepted: 50 stays 50, while
                        ' 0 or 999 gives 0.
                        If .DefField("UPSPackLimit").Value > 0 And .DefField("UPSPackLimit").Value < 999 Then
                            UPSPackLimit = .DefField("UPSPackLimit").Value
                        End If
                        TruckLimit = .DefField("TruckLimit").Value
                        UPSTruckTotal = .DefField("UPSTruckTotal").Value
                        Wet = (.DefField("Wet").Value <> 0)

                        ' An ExplosiveID set earlier is kept; the row's value fills it only when
                        ' blank.
                        If Len(Trim(ExplosiveID)) = 0 Then
                            ExplosiveID = .DefField("ExplosiveID").Value
                        End If

                        ' A mode of 0 is filled from the row's DefaultMode, which changes the mode
                        ' used by later code but not the cargo limit chosen above.
                        If Shipment.ModeID = 0 Then Shipment.ModeID = .DefField("DefaultMode").Value

                        ' A default inner pack applies only when the row has one and no inner pack
                        ' has been chosen yet.
                        If Len(Trim(.DefField("DefaultInner").Value)) > 0 And Len(Trim(InnerPackID)) = 0 Then
                            ' With the GLOBAL flag, the material's default is ignored. Instead,
                            ' the company's single-pack InnerPackaging row for this RegType is
                            ' taken from the common database, not the hazmat one.
                            If Sys.objSecurity.Flags = "GLOBAL" Then
                                rsInner = Nothing
                                strSQL = "SELECT RowID FROM InnerPackaging WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND " _
                                    & "RegType = " & Shipment.RegType & " AND SinglePack <> 0"
                                If Sys.objCommonDB.OpenArraySet(strSQL, rsInner) AndAlso Not rsInner.IsEmptySet Then
                                    InnerPackaging_RowID = rsInner("RowID").Value
                                End If
                            Else
                                ' Both the property and its backing field receive the default.
                                InnerPackID = .DefField("DefaultInner").Value
                                m_strInnerPackID = .DefField("DefaultInner").Value
                            End If
                        End If

                        ' Each load resets the inner quantity to 1.
                        InnerQty = 1 'default inner qty = 1

                        DefaultOuterPackID = .DefField("DefaultOuter").Value
                        ' A Package outer pack already chosen is never overwritten. Otherwise the
                        ' row's default is used, then the fixed ID 12 when neither side has one; a
                        ' nonzero OuterPackID is copied from the Package only when its own is 0.
                        If (.DefField("DefaultOuter").Value > 0) And (Package.OuterPackID = 0) Then
                            OuterPackID = .DefField("DefaultOuter").Value
                            Package.OuterPackID = .DefField("DefaultOuter").Value
                        ElseIf OuterPackID = 0 And Package.OuterPackID = 0 Then
                            OuterPackID = 12
                            Package.OuterPackID = 12
                        ElseIf OuterPackID = 0 And Package.OuterPackID > 0 Then
                            OuterPackID = Package.OuterPackID
                        End If
                        UnitsAbbr = .DefField("ShippingUnits").Value

                        PackingInstructions = ""
                        ' Packing instructions come from the Explosive table by UN number and stay
                        ' empty when there is no row.
                        strSQL = "SELECT PackMethod FROM Explosive WHERE Explosive.UNNum = '" & Utility.ApConv(UNNum & "") & "'"
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, rsEXP) Then
                            If Not rsEXP.IsEmptySet Then
                                PackingInstructions = rsEXP("PackMethod").Value
                            End If
                        End If
                    End With
                Else
                    ' When no row exists under the current RegType, the ID becomes 0 but every
                    ' property keeps its earlier value.
                    m_lngHazMatID = 0
                End If
            Else
                ' For an ID of 0 or less, only UNNum is cleared; the other properties keep their
                ' values.
                UNNum = ""
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clears only the per-entry values and leaves HazmatID and all loaded properties untouched.
    ''' InnerQty returns to the same default of 1 that the setter applies.
    ''' </summary>
    Public Sub ResetChemical()
        ProperName = ""
        RQ = ""
        Qty = 0
        InnerQty = 1
    End Sub
End Class
