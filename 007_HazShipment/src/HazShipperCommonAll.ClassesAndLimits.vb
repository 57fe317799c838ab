' Checks whether two hazardous chemicals may share a package or load, works out the largest
' inner-packaging quantity for a chemical, and fills in a chemical's allowed-quantity fields.
' CheckChemicalClasses applies fixed UN-number rules and then reads the Compatible and
' CompatibleExplosives tables through Sys.objHazCommonDB. For battery entries it first loads the
' chemical's shipment and package through Sys.objCommonDB. CalcVariables writes Chemical.Allowed,
' OrganicAllowed and OrganicInner, and GetInnerLimit later reads Allowed and OrganicInner. So
' CalcVariables has to run on a chemical before GetInnerLimit for those limits to be current.
' Option Strict Off lets Arrayset field values be compared directly with strings and numbers.
Option Strict Off
Option Explicit On
Imports CommonSystem.HazUtilities
Imports VB = Microsoft.VisualBasic
Imports CyraFen

Partial Public Module HazShipperCommonAll
    ''' <summary>
    ''' Returns True unless a conflict is found. A table "X" result or an explosives conflict
    ''' returns False with r_strError left untouched. When v_blnCheckLoad is True, a "0" result
    ''' returns True but puts a separation warning in r_strError.
    ''' </summary>
    Public Function CheckChemicalClasses(ByVal Sys As CommonSystem.clsSystem, ByVal v_intRegType As Integer, ByVal v_intModeNum As Integer, ByVal v_strMaterial1 As String, ByVal v_strUNNum1 As String, ByVal v_strClass1 As String, ByVal v_strHazardZone1 As String, ByVal v_strPKGroup1 As String, ByVal v_strRegUnits1 As String, ByVal v_lngChemicalID1 As Long, ByVal v_strMaterial2 As String, ByVal v_strUNNum2 As String, ByVal v_strClass2 As String, ByVal v_strHazardZone2 As String, ByVal v_strPKGroup2 As String, ByVal v_strRegUnits2 As String, ByVal v_lngChemicalID2 As Long, ByRef r_strError As String, ByVal v_blnCheckLoad As Boolean) As Boolean
        '---------------------------------------------------------------------------------------
        'Check if Classes are compatible
        '---------------------------------------------------------------------------------------

        'This function will see if the class of the chemical conflicts with the class of any
        'of the chemicals in the package

        Dim objCompatible As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim strMode As String = ""
        Dim strClass1 As String
        Dim strClass2 As String
        Dim blnShip As Boolean

        ' True is the default, so every early Exit Function below means the pair is treated as
        ' compatible.
        CheckChemicalClasses = True
        If Len(v_strClass1) = 0 Or Len(v_strClass2) = 0 Then Exit Function
        ' A 1.4S first class skips every later rule, including the UN1331 and battery rules.
        If v_strClass1 = "1.4S" Then Exit Function

        strClass1 = v_strClass1
        ' Drops one trailing non-digit, which is the compatibility-group letter, so "1.1D" becomes
        ' "1.1" while "6.1" stays as it is.
        If Right(strClass1, 1) < "0" Or Right(strClass1, 1) > "9" Then strClass1 = Left(strClass1, Len(strClass1) - 1)

        If v_intRegType = 1 Then
            If (strClass1 = "2.3" And UCase(v_strHazardZone1) <> "ZONE A" And UCase(v_strHazardZone1) <> "ZONE B") Or _
                (strClass1 = "6.1" And Not (v_strPKGroup1 = "I" And UCase(v_strRegUnits1) = "L" And UCase(v_strHazardZone1) = "ZONE A")) Or _
                (strClass1 = "8" And UCase(v_strRegUnits1) = "KG") Then Exit Function
        End If

        ' The second class's 1.4S exemption applies only after the first chemical's own exemptions
        ' have been passed.
        If v_strClass2 = "1.4S" Then Exit Function
        If v_strUNNum1 = "UN1331" Or v_strUNNum2 = "UN1331" Then
            If v_strUNNum1 <> "UN1945" And v_strUNNum2 <> "UN1945" And v_strUNNum1 <> "UN1944" And v_strUNNum2 <> "UN1944" Then
                r_strError = "Strike Anywhere Matches (UN1331) can NOT be shipped with anything else."
                CheckChemicalClasses = False
                Exit Function
            End If
        End If
        ' RegType 2 battery rule. Only the first ShipChemical row for the battery chemical is
        ' used. Shipment, package and chemical are loaded in that order because each later object
        ' is given the earlier ones.
        If v_intRegType = 2 And (v_strUNNum1 = "UN3480" Or v_strUNNum1 = "UN3090" Or v_strUNNum2 = "UN3480" Or v_strUNNum2 = "UN3090") Then
            Dim strSQL2 As String
            Dim objItems As CommonDBLayer.Arrayset = Nothing
            Dim lngChemicalID As Long
            Dim clsPac As clsPackage
            Dim clsShip As clsShipment
            lngChemicalID = v_lngChemicalID2
            ' When both chemicals are UN3480 or UN3090, the first chemical's ID wins.
            If v_strUNNum1 = "UN3480" Or v_strUNNum1 = "UN3090" Then lngChemicalID = v_lngChemicalID1
            strSQL2 = "SELECT ShipmentID, PackageID FROM ShipChemical WHERE ChemicalID = " & lngChemicalID
            If Sys.objCommonDB.OpenArraySet(strSQL2, objItems) = True Then
                If Not objItems.IsEmptySet Then
                    clsShip = New clsShipment
                    clsShip.Sys = Sys
                    clsShip.ShipmentID = objItems("ShipmentID").Value
                    clsShip.LoadShipment()
                    clsPac = New clsPackage
                    clsPac.Sys = Sys
                    clsPac.Shipment = clsShip
                    clsPac.PackageID = objItems("PackageID").Value
                    clsPac.LoadPackage()
                    Dim objChem As New clsChemical
                    objChem.Sys = Sys
                    objChem.Shipment = clsShip
                    objChem.Package = clsPac
                    objChem.ChemicalID = lngChemicalID
                    objChem.LoadChemical()
                    ' The pair is rejected only when NoShippingPapers returns True and sets
                    ' blnShip to False; a False return falls through to the class test.
                    If objChem.NoShippingPapers("", blnShip) = True Then
                        If blnShip = False Then
                            r_strError = "UN3090 and UN3480 packed as Section II can NOT be shipped with anything else"
                            CheckChemicalClasses = False
                            Exit Function
                        End If
                    End If
                    If VB.Left(v_strClass1, 1) = "1" Or VB.Left(v_strClass2, 1) = "1" Or VB.Left(v_strClass1, 3) = "2.1" Or VB.Left(v_strClass2, 3) = "2.1" Or VB.Left(v_strClass1, 1) = "3" Or VB.Left(v_strClass2, 1) = "3" Or VB.Left(v_strClass1, 3) = "4.1" Or VB.Left(v_strClass2, 3) = "4.1" Or VB.Left(v_strClass1, 3) = "5.1" Or VB.Left(v_strClass2, 3) = "5.1" Then
                        r_strError = "UN3090 and UN3480 packed as Section IA or IB can NOT be shipped with Class 1 (except 1.4S), 2.1, 3, 4.1 or 5.1"
                        CheckChemicalClasses = False
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Same letter stripping and RegType 1 exemptions as for the first chemical. They apply
        ' only after the UN1331 and battery rules, so an exempt second chemical can still be
        ' rejected above.
        strClass2 = v_strClass2
        If Right(strClass2, 1) < "0" Or Right(strClass2, 1) > "9" Then strClass2 = Left(strClass2, Len(strClass2) - 1)
        If v_intRegType = 1 Then
            If (strClass2 = "2.3" And UCase(v_strHazardZone2) <> "ZONE A" And UCase(v_strHazardZone2) <> "ZONE B") Or _
                (strClass2 = "6.1" And Not (v_strPKGroup2 = "I" And UCase(v_strRegUnits2) = "L" And UCase(v_strHazardZone2) = "ZONE A")) Or _
                (strClass2 = "8" And UCase(v_strRegUnits2) = "KG") Then Exit Function
        End If

        ' The Compatible table is consulted only when the stripped classes differ; two entries of
        ' the same class go straight to the explosives step.
        If Trim(strClass2) <> strClass1 Then
            ' Mode numbers map to column names in Compatible: 5, 6 and 8 to Ground; 2, 3 and 7 to
            ' Air; 1 and 4 to Rail; 9 to Vessel.
            If v_intModeNum = 5 Or v_intModeNum = 6 Or v_intModeNum = 8 Then
                strMode = "Ground"
            ElseIf v_intModeNum = 2 Or v_intModeNum = 3 Or v_intModeNum = 7 Then
                strMode = "Air"
            ElseIf v_intModeNum = 1 Or v_intModeNum = 4 Then
                strMode = "Rail"
            ElseIf v_intModeNum = 9 Then
                strMode = "Vessel"
            End If

            ' Matches the pair in either order, so one Compatible row covers both orderings;
            ' quotes are doubled to keep the literals intact.
            strSQL = "SELECT * FROM Compatible WHERE ((Class1 = '" & Replace(strClass1, "'", "''") & "' AND Class2 = '" & Replace(strClass2, "'", "''") & "') OR (Class1 = '" & Replace(strClass2, "'", "''") & "' AND Class2 = '" & Replace(strClass1, "'", "''") & "'))"
            Sys.objHazCommonDB.OpenArraySet(strSQL, objCompatible)
            If Not objCompatible.IsEmptySet Then
                ' A Zone A 2.3 paired with anything outside class 1 is forced to "X" by
                ' overwriting the in-memory field, so the next test rejects it in every mode.
                If ((strClass1 = "2.3" And UCase(v_strHazardZone1) = "ZONE A") Or (strClass2 = "2.3" And UCase(v_strHazardZone2) = "ZONE A")) And VB.Left(strClass1, 1) <> "1" And VB.Left(strClass2, 1) <> "1" Then
                    objCompatible.Fields(strMode).Value = "X"
                End If
                ' "X" rejects with no message. "0" means separation is required: it is a warning
                ' when checking a load and a rejection otherwise. Any other value passes.
                If objCompatible.Fields(strMode).Value = "X" Then
                    CheckChemicalClasses = False
                    Exit Function
                ElseIf objCompatible.Fields(strMode).Value = "0" Then
                    If v_blnCheckLoad = True Then
                        r_strError = "In order to ship a " & strClass1 & " and a " & strClass2 & " they must be separated in a manner that, in the event of leakage from packages under conditions normally incident to transportation, commingiling of hazardous materias would not occur.  Refer to 177.848(e)(3)!"
                    Else
                        CheckChemicalClasses = False
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Explosive pairs are compared by compatibility group, the last character of each class,
        ' e.g. "1.1D" with "1.4B" looks up D and B in the CompatibleCFR column.
        If v_intRegType = 1 Then
            If VB.Left(v_strClass1, 1) = "1" And VB.Left(v_strClass2, 1) = "1" Then
                Select Case v_intRegType
                    Case 1
                        strMode = "CompatibleCFR"
                    Case Else
                        strMode = "CompatibleCFR"
                End Select

                ' Symmetric lookup, as with the Compatible table above.
                strSQL = "SELECT * FROM CompatibleExplosives WHERE (Group1 = '" & Replace(VB.Right(v_strClass1, 1), "'", "''") & "' AND Group2 = '" & Replace(VB.Right(v_strClass2, 1), "'", "''") & "') OR (Group1 = '" & Replace(VB.Right(v_strClass2, 1), "'", "''") & "' AND Group2 = '" & Replace(VB.Right(v_strClass1, 1), "'", "''") & "')"

                Sys.objHazCommonDB.OpenArraySet(strSQL, objCompatible)
                If Not objCompatible.IsEmptySet Then
                    If objCompatible.Fields(strMode).Value = "X" Then
                        ' A conflicting pair that includes detonators is allowed when either UN
                        ' number has an Explosive row packed by method US1; objCompatible is
                        ' reused for this query.
                        If InStr(v_strMaterial1, "Detonators") > 0 Or InStr(v_strMaterial2, "Detonators") > 0 Then
                            strSQL = "SELECT Explosive.PackMethod FROM Explosive WHERE (Explosive.UNNum = '" & Replace(v_strUNNum1, "'", "''") & "' OR Explosive.UNNum = '" & Replace(v_strUNNum2, "'", "''") & "') AND Explosive.PackMethod = 'US1'"
                            If Sys.objHazCommonDB.OpenArraySet(strSQL, objCompatible) = True Then
                                If Not objCompatible.IsEmptySet Then
                                    If objCompatible("PackMethod").Value = "US1" Then
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                        ' Otherwise an "X" explosives result rejects the pair without a message.
                        CheckChemicalClasses = False
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the largest inner quantity allowed, or 0 for NONHAZ. Most steps replace the value
    ''' outright, so the last matching rule wins. The organic, FedEx, excepted and limited-quantity
    ''' steps can only lower it, except MaxNetWeight, which replaces it. If the InnerPackaging row
    ''' is missing, the limit stays at TruckMax, but the excepted and limited-quantity steps still
    ''' apply.
    ''' </summary>
    Public Function GetInnerLimit(ByVal Sys As CommonSystem.clsSystem, ByRef Shipment As clsShipment, ByRef Package As clsPackage, ByRef Chemical As clsChemical, ByVal v_strInnerPackID As String, ByVal v_strInnerPackaging As String, ByVal v_intInnerColumn As Integer, Optional ByRef r_strErrorMessage As String = "", Optional ByVal v_blnCheckingNetQty As Boolean = False) As Double
        '---------------------------------------------------------------------------------------
        'Get Inner Limit
        '---------------------------------------------------------------------------------------

        Dim objRs As CommonDBLayer.Arrayset = Nothing
        Dim objInnerPack As CommonDBLayer.Arrayset = Nothing
        Dim strError As String = ""
        Dim dblLimit As Double
        Dim dblMaxInnerWeight As Double
        Dim dblInnerWeight As Double
        Dim dblOuterWeight As Double
        Dim objLTDQTY As CommonDBLayer.Arrayset = Nothing

        Dim strSQL As String

        GetInnerLimit = 0
        dblMaxInnerWeight = 9999

        If Chemical.UNNum = "NONHAZ" Then Exit Function

        dblMaxInnerWeight = Chemical.TruckMax
        ' The row only gates the overrides below, and its InnerColumn value is used only by the
        ' FedEx check. The other column tests use v_intInnerColumn.
        strSQL = "SELECT InnerPack As InnerPackaging, LimitType as InnerColumn FROM InnerPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND InnerPackID = '" & Replace(v_strInnerPackID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, objInnerPack) = True Then
            With objInnerPack
                If Not .IsEmptySet() Then
                    ' Allowed comes from CalcVariables. Order matters: a chemical flagged both
                    ' non-bulk and bulk ends at 99999.
                    If Chemical.ShipNonBulk = True Then dblMaxInnerWeight = Chemical.Allowed
                    If Chemical.NonBulk = "173.171" And Chemical.ShipNonBulk = True Then dblMaxInnerWeight = 3.63
                    If Chemical.ShipBulk = True Then dblMaxInnerWeight = 99999

                    '----07/23/2003---- We got to use airlimit1 for "Special"
                    If Not v_blnCheckingNetQty Then     '----04/04/2004---- Don't check air limit when checking limited quantities
                        ' Columns 8 and 9 also satisfy ">= 2", so the second line of each pair
                        ' replaces the first for them. The CargoAirCraft lines replace the mode-2
                        ' air values, and the mode-7 UPS lines come last.
                        If (v_intInnerColumn = 1 Or v_intInnerColumn = 8 Or v_intInnerColumn = 9) And Shipment.ModeNum = 2 Then dblMaxInnerWeight = Chemical.Air1
                        If v_intInnerColumn >= 2 And Shipment.ModeNum = 2 And Chemical.Special <> "A51" Then dblMaxInnerWeight = Chemical.Air2
                        If (v_intInnerColumn = 1 Or v_intInnerColumn = 8 Or v_intInnerColumn = 9) And Chemical.CargoAirCraft() Then dblMaxInnerWeight = Chemical.Cargo1
                        If v_intInnerColumn >= 2 And Chemical.CargoAirCraft() Then dblMaxInnerWeight = Chemical.Cargo2
                        If (v_intInnerColumn = 1 Or v_intInnerColumn = 8 Or v_intInnerColumn = 9) And Shipment.ModeNum = 7 And Chemical.IsVALVIDORUnrestricted() = False Then dblMaxInnerWeight = Chemical.UPS1 '----09/08/2003---- VALVIDOR special permit
                        If v_intInnerColumn >= 2 And Shipment.ModeNum = 7 And Chemical.IsVALVIDORUnrestricted() = False Then dblMaxInnerWeight = Chemical.UPS2
                    End If


                    ' These overrides run even when checking net quantity: UPSInner for mode 6,
                    ' UN3316 and hazmat IDs 5047 and 6103 under RegType 1, and 0.454 for NA0027.
                    ' SinglePack then replaces all of them with Allowed.
                    If Chemical.ShipExc = False And Shipment.ModeNum = 6 And Chemical.IsVALVIDORUnrestricted() = False Then dblMaxInnerWeight = Chemical.UPSInner     '----09/08/2003---- VALVIDOR special permit
                    If Chemical.ShipExc = False And Chemical.UNNum = "UN3316" Then dblMaxInnerWeight = Chemical.UPSInner
                    If Chemical.ShipExc = False And Shipment.RegType = 1 And (Chemical.HazmatID = 5047 Or Chemical.HazmatID = 6103) Then
                        dblMaxInnerWeight = Chemical.UPSInner
                    End If
                    If Chemical.ShipExc = False And Shipment.RegType = 1 And Chemical.UNNum = "NA0027" Then
                        dblMaxInnerWeight = 0.454
                    End If
                    If Chemical.SinglePack = True Then dblMaxInnerWeight = Chemical.Allowed
                    'Organic peroxide
                    If Chemical.OrganicInner <> 0 And Chemical.OrganicInner < dblMaxInnerWeight Then dblMaxInnerWeight = Chemical.OrganicInner

                    ' An excepted shipment never exceeds TruckMax, e.g. a bulk value of 99999
                    ' drops back to TruckMax.
                    If dblMaxInnerWeight >= Chemical.TruckMax Then
                        If Chemical.ShipExc = True Then dblMaxInnerWeight = Chemical.TruckMax
                    End If
                    ' For mode 8 the FedEx check gets a copy of the limit, and its result is kept
                    ' only when it is lower.
                    If Shipment.ModeNum = 8 Then
                        dblLimit = dblMaxInnerWeight
                        CheckInnerWeightFedEx(Sys, Shipment, Package, Chemical, strError, dblLimit, True, objInnerPack("InnerColumn").Value, v_strInnerPackaging)
                        If dblLimit < dblMaxInnerWeight Then dblMaxInnerWeight = dblLimit
                    End If

                    ' Ship1734 replaces everything before it with 0.03, or 0.001 for packing group
                    ' I 6.1 in Zone A or B. Ship17313 is checked after it, so it wins when both
                    ' flags are set.
                    If Package.Ship1734 = True Then
                        dblMaxInnerWeight = 0.03
                        If Chemical.ClassDOT = "6.1" And (Chemical.PKGroup = "I" And (UCase(Chemical.HazardZone) = "ZONE A" Or UCase(Chemical.HazardZone) = "ZONE B")) Then dblMaxInnerWeight = 0.001
                    End If
                    If Package.Ship17313 = True Then
                        If Chemical.RegUnits = "KG" Then dblMaxInnerWeight = 2.85 Else dblMaxInnerWeight = 1
                    End If

                End If
            End With
        End If

        ' If no Excepted row is found, dblInnerWeight stays 0 and the limit becomes 0.
        If Package.Excepted = True And Len(Trim$(Chemical.EQValue)) > 0 Then
            dblInnerWeight = 0
            dblOuterWeight = 0
            strSQL = "SELECT EInner, EOuter FROM Excepted WHERE RegType = " & Shipment.RegType & " AND EQValue = '" & Replace(Trim$(Chemical.EQValue), "'", "''") & "'"
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objRs) Then
                If objRs.IsEmptySet = False Then
                    dblInnerWeight = objRs("EInner").Value
                    dblOuterWeight = objRs("EOuter").Value
                End If
            End If
            If dblInnerWeight < dblMaxInnerWeight Then dblMaxInnerWeight = dblInnerWeight
        End If


        ' Applies only to modes 2, 3 and 7 with ShipExc and a restriction code. Net-quantity
        ' checks take MaxNetWeight when it is positive, even if that raises the limit. Otherwise
        ' columns 2 and 3 use Metal and other columns use Glass. A negative value means no cap,
        ' and a cap applies only when it is lower. The error message is set only when a value is
        ' applied.
        If (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 3) And Chemical.ShipExc = True And Len(Trim$(Chemical.LTDQTYRestrict)) > 0 Then
            strSQL = "SELECT Glass, Metal, ErrorMessage, MaxNetWeight FROM LTDQTY WHERE Code = '" & Replace(Chemical.LTDQTYRestrict, "'", "''") & "'"
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objLTDQTY) = True Then
                If Not objLTDQTY.IsEmptySet Then
                    If v_blnCheckingNetQty Then
                        If objLTDQTY("MaxNetWeight").Value > 0 Then
                            dblMaxInnerWeight = objLTDQTY("MaxNetWeight").Value
                            r_strErrorMessage = objLTDQTY("ErrorMessage").Value
                        End If
                    Else    '----12/22/2005---- Not for Net Qty checking
                        If v_intInnerColumn = 2 Or v_intInnerColumn = 3 Then
                            If objLTDQTY("Metal").Value >= 0 Then
                                If objLTDQTY("Metal").Value < dblMaxInnerWeight Then
                                    dblMaxInnerWeight = objLTDQTY("Metal").Value
                                    r_strErrorMessage = objLTDQTY("ErrorMessage").Value
                                End If
                            End If
                        Else
                            If objLTDQTY("Glass").Value >= 0 Then
                                If objLTDQTY("Glass").Value < dblMaxInnerWeight Then
                                    dblMaxInnerWeight = objLTDQTY("Glass").Value
                                    r_strErrorMessage = objLTDQTY("ErrorMessage").Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        GetInnerLimit = dblMaxInnerWeight

    End Function

    ''' <summary>
    ''' Always returns True; its work is writing limits onto Chemical. OrganicInner is written only
    ''' for organic chemicals in "L" with pack methods OP5 to OP8, and otherwise keeps its previous
    ''' value.
    ''' </summary>
    Public Function CalcVariables(ByVal Shipment As clsShipment, ByVal Chemical As clsChemical) As Boolean
        '---------------------------------------------------------------------------------------
        'Calculated variables
        '---------------------------------------------------------------------------------------

        'This sub is used to calculate some variables
        'Which will be used in a few other places

        CalcVariables = True
        Chemical.OrganicAllowed = 450
        If Chemical.IsOrganic() = True Then
            If Chemical.RegUnits = "L" Then
                If Chemical.PackMethod = "OP5" Then
                    Chemical.OrganicAllowed = 30
                    Chemical.OrganicInner = 30
                ElseIf Chemical.PackMethod = "OP6" Then
                    Chemical.OrganicAllowed = 60
                    Chemical.OrganicInner = 60
                ElseIf Chemical.PackMethod = "OP7" Then
                    Chemical.OrganicAllowed = 60
                    Chemical.OrganicInner = 60
                ElseIf Chemical.PackMethod = "OP8" Then
                    Chemical.OrganicAllowed = 225
                    Chemical.OrganicInner = 225
                End If
            End If
        End If
        ' Starts from 450, or 400 for KG, and then at most one branch of the chain applies.
        ' Passenger limits cover modes 1 and 2 under RegType 1, or non-bulk shipments under other
        ' reg types. The chain then tries cargo aircraft, UPS truck for mode 6 and UPS air for
        ' mode 7.
        Chemical.Allowed = 450
        If Chemical.RegUnits = "KG" Then Chemical.Allowed = 400
        If ((Shipment.ModeNum = 1 Or Shipment.ModeNum = 2) And Shipment.RegType = 1) Or (Chemical.ShipNonBulk = True And Shipment.RegType <> 1) Then
            Chemical.Allowed = Chemical.PassLimits
        ElseIf Chemical.CargoAirCraft Then
            Chemical.Allowed = Chemical.CargoLimits
        ElseIf Shipment.ModeNum = 6 And Chemical.IsVALVIDORUnrestricted() = False Then        '----09/08/2003---- VALVIDOR special permit
            Chemical.Allowed = Chemical.UPSTruckTotal
        ElseIf Shipment.ModeNum = 7 And Chemical.IsVALVIDORUnrestricted() = False Then         '----09/08/2003---- VALVIDOR special permit
            Chemical.Allowed = Chemical.UPSAirTotal
        End If

        ' These per-UN and per-hazmat overrides run after the chain and replace whatever it chose.
        If Shipment.RegType = 1 And Chemical.UNNum = "UN3363" Then Chemical.Allowed = Chemical.PassLimits
        If Shipment.RegType = 1 And Chemical.UNNum = "UN3316" Then Chemical.Allowed = Chemical.UPSTruckTotal
        If Shipment.RegType = 1 And Chemical.UNNum = "NA0027" Then Chemical.Allowed = 11.35

        If Shipment.RegType = 1 And Chemical.HazmatID = 5047 Then Chemical.Allowed = Chemical.UPSTruckTotal
        If Shipment.RegType = 1 And Chemical.HazmatID = 6103 Then Chemical.Allowed = Chemical.UPSTruckTotal
        If Shipment.RegType = 1 And Chemical.HazmatID = 762 Then Chemical.Allowed = 30

        ' Values above 998 are reset to the unit default, e.g. 1000 in KG becomes 400, and
        ' OrganicAllowed is reset with them. Units other than KG and L are left unchanged.
        If Chemical.RegUnits = "KG" And Chemical.Allowed > 998 Then
            Chemical.Allowed = 400
            Chemical.OrganicAllowed = 400
        ElseIf Chemical.RegUnits = "L" And Chemical.Allowed > 998 Then
            Chemical.Allowed = 450
            Chemical.OrganicAllowed = 450
        End If

        ' Allowed is capped by OrganicAllowed. For example, an OP5 liquid with PassLimits 60 ends
        ' at 30, and a non-organic "L" value of 500 ends at 450.
        If Chemical.OrganicAllowed > 0 Then
            If Chemical.OrganicAllowed < Chemical.Allowed Then Chemical.Allowed = Chemical.OrganicAllowed
        End If

    End Function
End Module
