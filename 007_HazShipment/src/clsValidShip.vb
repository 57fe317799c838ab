' Decides whether a shipment should be logged to a manifest, and checks one chemical's quantity
' and weight in a package against the limits of the chosen transport mode. The public Shipment,
' Package and Chemical fields carry the context. Callers assign them, then call the manifest
' functions or the private weight checks, which read Sys settings, security flags and the
' ShipChemical, Excepted and LTDQTY tables. CheckInnerWeight runs its checks in sequence and calls
' CheckLowestNetQty for modes 2, 3 and 7. Both report failure by returning False and filling a
' ByRef message or limit. CalcVariables runs before every GetInnerLimit call on the same chemical.
Imports CommonSystem

Partial Public Class clsValidShip
    Private m_objSys As clsSystem
    ''' <summary>
    ''' Every method below reads Shipment and Package, and both weight checks also read Chemical,
    ''' with no null checks, so these must be assigned before any call.
    ''' </summary>
    Public Shipment As clsShipment
    Public Package As clsPackage
    Public Chemical As clsChemical
    Public ReValidateShipment As Boolean

    ''' <summary>
    ''' Returns True only when all of these hold: the shipment is not yet logged to the manifest,
    ''' its regulation and mode match one of the listed air or surface modes, the user's flags lack
    ''' TALVEDEX or are blank, and the package is not excepted. For example, an Air shipment with
    ''' ModeID 12 qualifies only while the FEDEXXML setting is not "Y".
    ''' </summary>
    Public Function ShowLog2Manifest() As Boolean
        ShowLog2Manifest = False
        If Not Shipment.Log2Manifest And ((Shipment.RegType = RegulationType.Air And (Shipment.ModeNum = 7 Or Shipment.ModeID = 305 Or (Shipment.ModeID = 12 And Sys.Value("FEDEXXML") <> "Y"))) Or _
           (Shipment.RegType = RegulationType.Surface And (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeID = 304 Or (Shipment.ModeNum = 8 And Sys.Value("FEDEXXML") <> "Y")))) And _
           (InStr(Sys.objSecurity.Flags, "TALVEDEX") = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0) And Not Package.Excepted Then
            ShowLog2Manifest = True
        End If
    End Function

    ''' <summary>
    ''' Starts at True and turns False when the mode and flag conditions match. Unlike
    ''' ShowLog2Manifest, it ignores Log2Manifest and FEDEXXML. Surface shipments match for any
    ''' ModeNum of 6 or more except 9, so ModeNum 8 matches while 9 does not. The InStr here
    ''' searches for the whole Flags string inside the literal list, so flags of exactly "TALVEDEX"
    ''' block the match.
    ''' </summary>
    Public Function AutoLog2Manifest() As Boolean
        AutoLog2Manifest = True
        If ((Shipment.RegType = RegulationType.Air And (Shipment.ModeNum = 7 Or Shipment.ModeID = 305 Or Shipment.ModeID = 12)) Or _
           (Shipment.RegType = RegulationType.Surface And ((Shipment.ModeNum >= 6 Or Shipment.ModeID = 304 Or Shipment.ModeID = 15) And Shipment.ModeNum <> 9))) And _
           (InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0) And Not Package.Excepted Then
            AutoLog2Manifest = False
        End If
    End Function

    ''' <summary>
    ''' Returns True unless a check fails, and on failure leaves a message in r_strError. Most
    ''' failures jump to SkipCheck. The excepted-quantity KG check and the gross-weight check for
    ''' HazmatID 762 fall through instead, so a later failing check can overwrite their message.
    ''' </summary>
    Private Function CheckInnerWeight(ByRef r_strError As String) As Boolean
        Dim l_dblLimit As Double
        Dim l_TotalRST As CommonDBLayer.Arrayset = Nothing, l_LTDQTYRST As CommonDBLayer.Arrayset = Nothing
        Dim l_dblNetWeight As Double, l_strSQL As String
        Dim l_arrayEx As CommonDBLayer.Arrayset = Nothing
        Dim l_dblEInner As Double, l_dblEOuter As Double
        Dim l_dblTotalWeight As Double, l_dblMaxGrossWeight As Double, l_dblTotalWeight2 As Double, l_dblTotalPackageQty As Double
        Dim l_dblWeight As Double
        Dim l_strError As String = ""

        CheckInnerWeight = True

        ' Radioactive class 7, lithium batteries, NONHAZ entries and chemicals forbidden by
        ' aircraft skip every check and return True.
        If Chemical.ClassDOT = "7" Then GoTo SkipCheck
        If Chemical.IsLithiumBattery Then GoTo SkipCheck
        If Chemical.UNNum = "NONHAZ" Then GoTo SkipCheck
        If Chemical.ForbiddenByAircraft Then GoTo SkipCheck

        'Calculate the Total Weight for the Inner Package
        'Total Net Weight in this case is equal to total gross weight
        'So, we can get value from the level set in the screen
        Chemical.InnerVolume = Chemical.Qty

        ' GetInnerLimit reads Allowed (the non-bulk limit of the mode), which CalcVariables sets.
        CalcVariables(Shipment, Chemical)
        ' GetInnerLimit may write its own text into l_strError; the generic inner-limit message is
        ' built only when it left nothing.
        l_dblLimit = GetInnerLimit(Sys, Shipment, Package, Chemical, Chemical.InnerPackID, Chemical.InnerPackaging, Chemical.InnerColumn, l_strError)
        l_dblNetWeight = Chemical.Qty * Chemical.Multiplier
        ' The per-inner net quantity is Qty times Multiplier. For example, Qty 2 and Multiplier
        ' 1.5 give 3, which fails against a limit of 2.5.
        If l_dblNetWeight > l_dblLimit Then
            CheckInnerWeight = False
            If Len(Trim(l_strError)) = 0 Then l_strError = "The Maximum Inner Package Limit for This Mode is " & Str(l_dblLimit) & " " & Chemical.RegUnits & "!"
            ' OK if it's 3507 (See CR13470)
            If Chemical.UNNum = "UN3507" Then
                ' For UN3507 the message gets error 195 appended instead of the chemical tag; the
                ' result is still False.
                r_strError = GetErrorDesc(Sys, 43, l_strError) & vbCr & vbCr & GetErrorDesc(Sys, 195, "") & vbCr
            Else
                r_strError = GetErrorDesc(Sys, 43, l_strError) & Chemical.ChemicalTag & vbCr
            End If

        Else
            'Calculate the Total Package Weight if shipped
            l_dblTotalWeight = Chemical.Weight * Chemical.InnerQty
            ' Package totals start with this chemical. When the query returns a row, they add
            ' every other valid, hazardous, non-class-7 chemical in the same package. If the query
            ' fails or is empty, only this chemical counts.
            l_dblTotalPackageQty = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            l_strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, " & _
                "Sum(Weight * InnerQty) As TotWeightInlbs FROM ShipChemical " & _
                "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & _
                " AND ShipChemical.UNNum <> 'NONHAZ' AND ShipChemical.ValidChemical <> 0 " & _
                "AND ShipChemical.Class <> '7'"
            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_TotalRST) Then
                If Not l_TotalRST.IsEmptySet Then
                    l_dblTotalPackageQty = l_dblTotalPackageQty + l_TotalRST.DefField("TotalPackage").Value(-1)
                    l_dblTotalWeight = l_dblTotalWeight + l_TotalRST.DefField("TotWeightInlbs").Value(-1)
                End If
            End If

            ' A summed quantity above 999999 is replaced by 0 before the lowest-net check.
            If l_dblTotalPackageQty > 999999 Then l_dblTotalPackageQty = 0
            ' CheckLowestNetQty fills this only when it fails. VB's Or evaluates every operand, so
            ' that call always runs, and a failure caused only by zero PassLimits or CargoLimits
            ' reports a limit of 0.
            l_dblTotalWeight2 = 0
            ' Lowest Net Check
            If Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7 Then
                If Not CheckLowestNetQty(l_dblTotalPackageQty, l_dblTotalWeight2) Or _
                (Chemical.PassLimits = 0 And Shipment.ModeID = 2) Or (Chemical.CargoLimits = 0 And Shipment.ModeID = 3) Then
                    CheckInnerWeight = False
                    If Shipment.RegType = RegulationType.Surface Then
                        r_strError = GetErrorDesc(Sys, 44, "Quantity Shipped Exceeds the Lowest Permitted Maximum Net Quantity Per Package of " & Round(l_dblTotalWeight2, 3) & " " & Chemical.ShippingUnits & "!") & _
                            Chemical.ChemicalTag & vbCr
                    Else
                        r_strError = GetErrorDesc(Sys, 45, "Quantity Shipped Greater Than Allowed of " & Round(l_dblTotalWeight2, 3) & " " & Chemical.ShippingUnits & "!") & _
                            Chemical.ChemicalTag & vbCr
                    End If
                    GoTo SkipCheck
                End If
            End If

            ' Added Check for VALVIDOR
            If Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 8 Then
                If Not Chemical.IsVALVIDORUnrestricted Then
                    ' The 70.014 cap is in the same units as l_dblTotalWeight. It applies
                    ' unless the chemical is VALVIDOR-unrestricted.
                    If l_dblTotalWeight > 70.014 Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 46) & Chemical.ChemicalTag & vbCr
                        GoTo SkipCheck
                    End If
                End If
            End If

            ' UPSPackLimit is in kg and is multiplied by 2.205 before the comparison with the
            ' weight total. A limit of 25 kg becomes 55.125, so a total of 56 fails in mode 6.
            If Chemical.UPSPackLimit > 0 And (l_dblTotalWeight > (Chemical.UPSPackLimit * 2.205) And Shipment.ModeNum = 6) Then
                CheckInnerWeight = False
                r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of " & Round(Chemical.UPSPackLimit, 3) & " kg!") & Chemical.ChemicalTag & vbCr
            Else
                'Check Limit if it is 173.171
                If Chemical.ShipNonBulk Then
                    If Chemical.NonBulk = "173.171" Then
                        ' The total is rebuilt from scratch here. It counts only this chemical and
                        ' the other valid 173.171 chemicals in the package, whatever their class
                        ' or NONHAZ status.
                        l_dblTotalWeight = Chemical.Weight * Chemical.InnerQty

                        l_strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, " & _
                            "Sum(Weight * InnerQty) As TotWeightInlbs FROM ShipChemical " & _
                            "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & _
                            " AND ShipChemical.NonBulk = '173.171' AND ShipChemical.ValidChemical <> 0 "
                        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_TotalRST) Then
                            If Not l_TotalRST.IsEmptySet Then
                                l_dblTotalWeight = l_dblTotalWeight + l_TotalRST.DefField("TotWeightInlbs").Value(-1)
                            End If
                        End If

                        ' Rounding to two decimals means a total of 16.004 passes and 16.01 fails.
                        If Math.Round(l_dblTotalWeight, 2) > 16 Then
                            r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of 7.3 kg (173.171)!") & Chemical.ChemicalTag & vbCr
                            CheckInnerWeight = False
                            GoTo SkipCheck
                        End If
                    End If
                End If

                'Check if this Excepted Package Quantity is Over 30.1 KGs
                'which is out of Excepte Quantity regulations
                If Chemical.RegUnits = "KG" Then
                    If Chemical.ShipExc Then
                        If Shipment.ModeNum = 7 Then
                            ' When this branch runs, it replaces l_dblNetWeight with the
                            ' whole-package net quantity. The excepted-quantity check below then
                            ' uses that figure instead of the per-inner value from earlier.
                            l_dblNetWeight = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
                            If l_dblNetWeight > 30.1 Then ' modified from 30 to 30.1 because of rounding issue in kgs and pounds (see CR 13487)
                                CheckInnerWeight = False
                                r_strError = GetErrorDesc(Sys, 47) & Chemical.ChemicalTag & vbCr
                            End If
                        End If
                    End If
                End If

                ' Any WeightType other than KG, compared case-insensitively, is treated as pounds
                ' with a cap of 66.
                If Chemical.HazmatID = 762 Then
                    If UCase(Package.WeightType) = "KG" Then
                        If Package.Weight > 30 Then
                            CheckInnerWeight = False
                            r_strError = "The Gross Weight is over 30 KG!"
                        End If
                    Else
                        If Package.Weight > 66 Then
                            CheckInnerWeight = False
                            r_strError = "The Gross Weight is over 66 LBS!"
                        End If
                    End If
                End If

                'Check if this chemical is shipping as an Excepted and exceptions code is not empty
                If Package.Excepted And Len(Trim(Chemical.EQValue)) > 0 Then
                    'Check Number if it is Excepted Quantity
                    'that qty should be more than the Personal Number (EQValue)
                    l_dblEInner = 0
                    l_dblEOuter = 0
                    l_strSQL = "SELECT EInner, EOuter FROM Excepted " & _
                        "WHERE RegType = " & Shipment.RegType & " AND EQValue = '" & Replace(Trim(Chemical.EQValue), "'", "''") & "'"
                    If Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_arrayEx) Then
                        ' When no Excepted row matches, both limits stay 0 and any positive net
                        ' weight fails the outer check.
                        If Not l_arrayEx.IsEmptySet Then
                            l_dblEInner = l_arrayEx.DefField("EInner").Value(-1)
                            l_dblEOuter = l_arrayEx.DefField("EOuter").Value(-1)
                        End If
                    End If

                    ' The outer limit is checked first, and the inner limit only if the outer one
                    ' passes; either failure ends the checks.
                    If l_dblNetWeight > l_dblEOuter Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 57, "The maximum total package quantity allowed for Excepted Quantity is " & Str(l_dblEOuter) & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                        GoTo SkipCheck
                    Else
                        If l_dblLimit > l_dblNetWeight Then
                            If l_dblLimit > l_dblEInner Then l_dblLimit = l_dblEInner
                        End If
                        If l_dblNetWeight > l_dblEInner Then   ' The net wgt can't be over the limit
                            CheckInnerWeight = False
                            r_strError = GetErrorDesc(Sys, 58, "The maximum Inner Receptacle quantity allowed for Excepted Quantity is " & l_dblEInner & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                            GoTo SkipCheck
                        End If
                    End If
                End If

                ' Limited-quantity rules apply only in modes 2, 3 and 7, and only to chemicals
                ' shipped as excepted that have a restriction code. A negative MaxNetWeight or
                ' MaxGrossWeight in the LTDQTY row disables that part of the check.
                If (Shipment.ModeNum = 2 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 3) And Chemical.ShipExc And _
                Len(Trim(Chemical.LTDQTYRestrict)) > 0 Then
                    'Check LTD_QTY Check
                    l_strSQL = "SELECT Glass, Metal, MaxNetWeight, MaxGrossWeight, UnitsAbbr, ErrorMessage FROM LTDQTY " & _
                        "WHERE Code = '" & Replace(Chemical.LTDQTYRestrict, "'", "''") & "'"

                    If Sys.objHazCommonDB.OpenArraySet(l_strSQL, l_LTDQTYRST) Then
                        If Not l_LTDQTYRST.IsEmptySet Then
                            If l_LTDQTYRST.DefField("MaxNetWeight").Value(-1) >= 0 Then
                                ' For kg rows the weight is divided by 2.205, so Weight 2 and
                                ' InnerQty 3 give 6 / 2.205, about 2.721 kg. Other units compare
                                ' Qty times InnerQty times Multiplier directly.
                                If l_LTDQTYRST.DefField("UnitsAbbr").Value(-1) = "kg" Then ' Convert kgs to lbs if necessary
                                    l_dblWeight = (Chemical.Weight * Chemical.InnerQty) / 2.205
                                    If l_dblWeight > l_LTDQTYRST.DefField("MaxNetWeight").Value(-1) Then ' Issue error if over max wgt
                                        CheckInnerWeight = False
                                        l_strError = "The maximum total package quantity allowed for this mode is " & l_LTDQTYRST.DefField("MaxNetWeight").Value(-1) & " kg - " & IIf(Chemical.Exceptions = "173.230", Chemical.Exceptions, "173.27(f)") & "!"
                                        ' Here and in the checks below, a non-blank ErrorMessage
                                        ' in the LTDQTY row replaces the built text.
                                        If Len(Trim(l_LTDQTYRST.DefField("ErrorMessage").Value(-1))) > 0 Then l_strError = l_LTDQTYRST.DefField("ErrorMessage").Value(-1)
                                        r_strError = GetErrorDesc(Sys, 55, l_strError) & Chemical.ChemicalTag & vbCr
                                        GoTo SkipCheck
                                    End If
                                Else
                                    l_dblNetWeight = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
                                    If l_dblNetWeight > l_LTDQTYRST.DefField("MaxNetWeight").Value(-1) Then
                                        CheckInnerWeight = False
                                        l_strError = "The maximum total package quantity allowed for this mode is " & l_LTDQTYRST.DefField("MaxNetWeight").Value(-1) & " " & Chemical.RegUnits & " - 173.27(f)" & "!"
                                        If Len(Trim(l_LTDQTYRST.DefField("ErrorMessage").Value(-1))) > 0 Then l_strError = l_LTDQTYRST.DefField("ErrorMessage").Value(-1)
                                        r_strError = GetErrorDesc(Sys, 55, l_strError) & Chemical.ChemicalTag & vbCr
                                        GoTo SkipCheck
                                    End If
                                End If
                            End If

                            'Also - This will be done for both Metal and Glass
                            If l_LTDQTYRST.DefField("MaxGrossWeight").Value(-1) >= 0 Then   ' Need to check Gross Weights
                                l_dblMaxGrossWeight = Package.Weight
                                ' Pounds are converted to kg and rounded to three decimals, so 50
                                ' lbs becomes 22.676. Any other WeightType is compared unchanged.
                                If LCase(Package.WeightType) = "lbs" Then   ' The Maxgrosswiehgt is in kgs so convert weight type to kgs
                                    l_dblMaxGrossWeight = Package.Weight / 2.205
                                    l_dblMaxGrossWeight = Round(l_dblMaxGrossWeight, 3)
                                End If
                                If l_dblMaxGrossWeight > l_LTDQTYRST.DefField("MaxGrossWeight").Value(-1) Then
                                    l_strError = "Your Shipment is Over the Package Weight Limit of " & l_LTDQTYRST.DefField("MaxGrossWeight").Value(-1) & " for Limited Quanity shipments on an Aircraft!"
                                    If Len(Trim(l_LTDQTYRST.DefField("ErrorMessage").Value(-1))) > 0 Then l_strError = l_LTDQTYRST.DefField("ErrorMessage").Value(-1)
                                    r_strError = GetErrorDesc(Sys, 42, l_strError) & Chemical.ChemicalTag & vbCr
                                    CheckInnerWeight = False
                                    GoTo SkipCheck
                                End If

                            End If
                        End If
                    End If

                End If

            End If
        End If

' Every early failure and every skipped category lands here, keeping whatever result and message
' were already set.
SkipCheck:
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Checks the package total against three limits in order: this chemical's Allowed, then its
    ''' inner limit capped by Allowed, then the same capped limit for each other chemical in the
    ''' package. The first limit exceeded is returned through r_dblAllowed along with False. On
    ''' success r_dblAllowed is left unchanged.
    ''' </summary>
    Private Function CheckLowestNetQty(ByVal v_dblTotalPackage As Double, ByRef r_dblAllowed As Double) As Boolean
        Dim l_dblTotalWeight As Double, l_strSQL As String
        Dim l_arrayPack As CommonDBLayer.Arrayset = Nothing
        Dim l_tmpChem As clsChemical
        Dim l_dblLim As Double, l_strErrorCode As String = ""

        CheckLowestNetQty = True

        ' Class 7 chemicals pass without any check.
        If Chemical.ClassDOT = "7" Then Exit Function

        If Not Chemical.SinglePack Then
            ' Allowed is recomputed first; non-bulk 173.171 is left to the checks below.
            CalcVariables(Shipment, Chemical)
            If v_dblTotalPackage > Chemical.Allowed And Not (Chemical.NonBulk = "173.171" And Chemical.ShipNonBulk) Then
                CheckLowestNetQty = False
                r_dblAllowed = Chemical.Allowed
                Exit Function
            End If
        End If

        If Not Chemical.SinglePack And Not Chemical.ClassDOT = "7" Then
            'Assign Variables for the future works
            CalcVariables(Shipment, Chemical)

            l_dblTotalWeight = GetInnerLimit(Sys, Shipment, Package, Chemical, Chemical.InnerPackID, Chemical.InnerPackaging, Chemical.InnerColumn, "", True)

            'If shipping as bulk, we don't want to use the excess limits.  This way if the
            ' bulk limit is 5000 (or whatever), then that has to be the maximum limit and not
            ' higher based on excess.
            If l_dblTotalWeight > Chemical.Allowed And Not Chemical.ShipBulk Then l_dblTotalWeight = Chemical.Allowed

            ' With an inner limit of 10 and Allowed of 5, a non-bulk total of 6 fails here and
            ' reports 5. Shipped bulk, the limit stays 10 and the total passes.
            If (v_dblTotalPackage > l_dblTotalWeight) And Not (Chemical.NonBulk = "173.171" And Chemical.ShipNonBulk) Then
                CheckLowestNetQty = False
                r_dblAllowed = l_dblTotalWeight
                Exit Function
            End If
        End If

        'Need to check every chemical in this package for bulk and switch limit
        l_strSQL = "SELECT ChemicalID FROM ShipChemical " & _
                                   "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & _
                                   " AND ShipChemical.ValidChemical <> 0 AND ShipChemical.Class <> '7'"
        ' Each other valid, non-class-7 chemical in the package is loaded and its limit capped the
        ' same way, but the 173.171 non-bulk exemption is not applied to them. If the query fails
        ' or returns nothing, the result of the stages above stands.
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_arrayPack) Then
            With l_arrayPack
                If Not .IsEmptySet Then
                    .MoveFirst()
                    While Not .EOF
                        ' Each row gets a fresh clsChemical, which receives this instance's Sys,
                        ' Shipment and Package before LoadChemical. CalcVariables and
                        ' GetInnerLimit then evaluate it with that same Shipment and Package.
                        l_tmpChem = New clsChemical
                        l_tmpChem.Sys = Sys
                        l_tmpChem.Shipment = Shipment
                        l_tmpChem.Package = Package

                        l_tmpChem.ChemicalID = .DefField("ChemicalID").Value(-1)
                        l_tmpChem.LoadChemical()
                        If Not l_tmpChem.SinglePack And Not l_tmpChem.ClassDOT = "7" Then
                            'Assign Variables for the future works
                            CalcVariables(Shipment, l_tmpChem)

                            l_dblLim = GetInnerLimit(Sys, Shipment, Package, l_tmpChem, l_tmpChem.InnerPackID, l_tmpChem.InnerPackaging, l_tmpChem.InnerColumn, "", True)

                            If l_dblLim > l_tmpChem.Allowed And Not l_tmpChem.ShipBulk Then l_dblLim = l_tmpChem.Allowed
                            ' The loop stops at the first chemical whose capped limit the total
                            ' exceeds, so later chemicals are never loaded.
                            If v_dblTotalPackage > l_dblLim Then
                                CheckLowestNetQty = False
                                r_dblAllowed = l_dblLim
                                Exit Function
                            End If
                        End If

                        .MoveNext()
                    End While
                End If
            End With
        End If
    End Function

End Class
