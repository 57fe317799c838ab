' Validates one chemical in a package of a shipment against quantity and weight limits, and
' decides whether the shipment should go to the manifest log. Callers must set Shipment, Package
' and Chemical first, because every method reads them without assigning them. CheckInnerWeight
' runs a chain of limit checks and reports the failure through r_strError. It queries ShipChemical
' for the other chemicals in the same package and reads the Excepted and LTDQTY tables. For truck,
' vessel and bus modes it calls CheckLowestNetQty, which compares the package total with the limit
' of this chemical and of each other chemical in the package. Option Compare Text makes the string
' comparisons and InStr calls below case-insensitive, so "kg" matches "KG".
Option Compare Text

Partial Public Class clsValidShip
    'local variable(s) to hold property value(s)
    Private m_objSys As CommonSystem.clsSystem  'local copy
    ''' <summary>
    ''' Shipment, Package and Chemical are the shared inputs read by every method here; none of the
    ''' methods sets them.
    ''' </summary>
    Public Shipment As clsShipment
    Public Package As clsPackage
    Public Chemical As clsChemical
    Public ReValidateShipment As Boolean

    ''' <summary>
    ''' Returns True when the user should be prompted to log the shipment to the manifest, and never
    ''' when Shipment.Log2Manifest is already set or the package is Excepted.
    ''' </summary>
    Public Function ShowLog2Manifest() As Boolean
        Dim blnDoLog2Manifest As Boolean

        ' Air qualifies for mode 7, UPSReturn, or AirFreight when the FEDEXXML setting is not "Y".
        ' Surface qualifies for modes 6 and 7, LTL, or mode 8 when FEDEXXML is not "Y". The flags
        ' test excludes any Flags value that appears inside "TALVEDEX|TALVEDEXAIR", such as
        ' "TALVEDEX" or even "AIR". Blank flags are admitted by the Len(Trim) test.
        blnDoLog2Manifest = False

        'Prompt to Liquid excepted qty to manifest log
        If Not Shipment.Log2Manifest AndAlso
           ((Shipment.RegType = RegulationType.Air AndAlso (Shipment.ModeNum = 7 Or Shipment.ModeID = ShipperModeCodes.UPSReturn Or (Shipment.ModeID = ShipperModeCodes.AirFreight AndAlso Sys.Value("FEDEXXML") <> "Y"))) OrElse
           (Shipment.RegType = RegulationType.Surface AndAlso (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeID = ShipperModeCodes.LTL OrElse (Shipment.ModeNum = 8 AndAlso Sys.Value("FEDEXXML") <> "Y")))) AndAlso
           (InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0) AndAlso
           Not Package.Excepted Then

            blnDoLog2Manifest = True
        End If

        ShowLog2Manifest = blnDoLog2Manifest

    End Function

    ''' <summary>
    ''' Uses the inverse sense of ShowLog2Manifest: it returns False when the shipment qualifies for
    ''' automatic logging and True otherwise.
    ''' </summary>
    Public Function AutoLog2Manifest() As Boolean
        Dim blnNoLog2Manifest As Boolean

        ' Unlike ShowLog2Manifest, Log2Manifest and FEDEXXML are ignored. Surface qualifies for
        ' any ModeNum of 6 or more except 9, or for LTL or DS. For example, surface mode 8
        ' qualifies here whatever the setting, while mode 9 never qualifies through the ModeNum
        ' test. The plain And/Or operators evaluate every operand, so the security flags are
        ' always read.
        blnNoLog2Manifest = True

        'Prompt to Liquid excepted qty to manifest log
        If ((Shipment.RegType = RegulationType.Air And (Shipment.ModeNum = 7 Or Shipment.ModeID = ShipperModeCodes.UPSReturn Or Shipment.ModeID = ShipperModeCodes.AirFreight)) Or
           (Shipment.RegType = RegulationType.Surface And (Shipment.ModeNum >= 6 Or Shipment.ModeID = ShipperModeCodes.LTL Or Shipment.ModeID = ShipperModeCodes.DS) And Not Shipment.ModeNum = 9)) And
           (InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) = 0 Or Len(Trim(Sys.objSecurity.Flags)) = 0) And
           Not Package.Excepted Then

            blnNoLog2Manifest = False
        End If

        AutoLog2Manifest = blnNoLog2Manifest

    End Function

    ''' <summary>
    ''' Returns True unless a limit is broken, and puts the error text in r_strError. Most failures
    ''' exit at once. The AirMail and HazmatID 762 checks set False and carry on, so a later failure
    ''' can replace their message.
    ''' </summary>
    Private Function CheckInnerWeight(ByRef r_strError As String) As Boolean

        Dim objInnerPackSet As CommonDBLayer.Arrayset = Nothing
        Dim objExceptedSet As CommonDBLayer.Arrayset = Nothing
        Dim objLtdSet As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim dblInner As Double, dblDepth As Double, dblExceptedInner As Double, dblGrossWeight As Double, dblOuter As Double, dblMaxNet As Double, dblTotalPackage As Double, dblNetWeight As Double, dblNetWeight2 As Double
        Dim strError As String

        strError = ""
        CheckInnerWeight = True

        ' Class 7, lithium battery, NONHAZ and aircraft-forbidden chemicals skip every check and
        ' pass.
        If Chemical.ClassDOT = "7" Then
            Return CheckInnerWeight
        End If

        If Chemical.IsLithiumBattery Then
            Return CheckInnerWeight
        End If

        ' 391703
        If Chemical.UNNum = "NONHAZ" Then
            Return CheckInnerWeight
        End If

        If Chemical.ForbiddenByAircraft() Then
            Return CheckInnerWeight
        End If

        Chemical.InnerVolume = Chemical.Qty 'set this value just in case the user does not run package validiation

        ' GetInnerLimit may fill strError with its own message, which is then preferred over the
        ' generic one below.
        dblDepth = HazShipperCommonAll.GetInnerLimit(Sys, Shipment, Package, Chemical, Chemical.InnerPackID, Chemical.InnerPackaging, Chemical.InnerColumn, strError, False)
        ' The inner quantity is Qty scaled by Multiplier. For example, Qty 4 with Multiplier 0.5
        ' gives 2, which is compared with the limit.
        dblInner = Chemical.Qty * Chemical.Multiplier

        If dblInner > dblDepth Then   '340244 Check Inner Weight MIN/Max Container, Applies to Ground, Passenger & Cargo Aircraft
            CheckInnerWeight = False
            If Len(Trim(strError)) = 0 Then
                strError = "The Maximum Inner Package Limit for This Mode is " & Str(dblDepth) & " " & Chemical.RegUnits & "!"
            End If
            ' For UN3507 the message ends with error 195 instead of the chemical tag.
            If Chemical.UNNum = "UN3507" Then
                r_strError = GetErrorDesc(Sys, 43, strError) & vbCr & vbCr & GetErrorDesc(Sys, 195, "") & vbCr
            Else
                r_strError = GetErrorDesc(Sys, 43, strError) & Chemical.ChemicalTag() & vbCr
            End If
        Else
            ' The totals start with this chemical, then add the sums of the other valid,
            ' hazardous, non-class-7 chemicals in the same package.
            dblNetWeight2 = Chemical.Weight * Chemical.InnerQty
            dblTotalPackage = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

            strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, Sum(Weight * InnerQty) As TotWeightInlbs FROM ShipChemical " &
                     "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & " AND ShipChemical.UNNum <> 'NONHAZ' AND ShipChemical.ValidChemical <> 0 AND ShipChemical.Class <> '7'"

            If Sys.objCommonDB.OpenArraySet(strSQL, objInnerPackSet) Then
                If Not objInnerPackSet.IsEmptySet() Then
                    dblTotalPackage += objInnerPackSet.DefField("TotalPackage").Value(dbNullToAny)
                    dblNetWeight2 += objInnerPackSet.DefField("TotWeightInlbs").Value(dbNullToAny)
                End If
            End If

            ' A package total above 999999 is reset to 0, so the later checks on the total treat
            ' it as empty.
            If dblTotalPackage > 999999 Then
                dblTotalPackage = 0
            End If

            dblMaxNet = 0
            ' The Or operators evaluate every operand, so CheckLowestNetQty runs even when a zero
            ' Passenger or Cargo limit already fails. In that case dblMaxNet keeps the value
            ' CheckLowestNetQty leaves in it, which is 0 when that call passes.
            If Shipment.ModeNum = ShippingModeCodes.Truck OrElse Shipment.ModeNum = ShippingModeCodes.Vessel OrElse Shipment.ModeNum = ShippingModeCodes.Bus Then
                If Not CheckLowestNetQty(dblTotalPackage, dblMaxNet) Or (Chemical.PassLimits = 0.0# And Shipment.ModeID = ShipperModeCodes.Passenger) Or
                    (Chemical.CargoLimits = 0.0# And Shipment.ModeID = ShipperModeCodes.AirCargo) Then
                    CheckInnerWeight = False
                    If Shipment.RegType = RegulationType.Surface Then
                        r_strError = GetErrorDesc(Sys, 44, "Quantity Shipped Exceeds the Lowest Permitted Maximum Net Quantity Per Package of " & Round(dblMaxNet, 3) & " " & Chemical.ShippingUnits & "!") & Chemical.ChemicalTag() & vbCr
                    Else
                        r_strError = GetErrorDesc(Sys, 45, "Quantity Shipped Greater Than Allowed of " & Round(dblMaxNet, 3) & " " & Chemical.ShippingUnits & "!") & Chemical.ChemicalTag() & vbCr
                    End If
                    Exit Function
                End If
            End If

            ' In air modes the summed net weight of the package may not exceed 70.014, unless the
            ' chemical is flagged unrestricted.
            If Shipment.ModeNum = ShippingModeCodes.Air OrElse Shipment.ModeNum = ShippingModeCodes.AirCargo OrElse Shipment.ModeNum = ShippingModeCodes.UpsReturn Then
                If Not Chemical.IsVALVIDORUnrestricted Then     '341978 - UN3499, CAPACITOR, ELECTRIC DOUBLE-LAYER can go unrestricted
                    If dblNetWeight2 > 70.014 Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 46, "") & Chemical.ChemicalTag() & vbCr
                        Exit Function
                    End If
                End If
            End If

            ' UPSPackLimit is in kg and is multiplied by 2.205 to compare it with the package net
            ' weight. For example, a limit of 10 gives 22.05. When this check fails, none of the
            ' checks in the Else branch run.
            If (Chemical.UPSPackLimit > 0.0#) And (dblNetWeight2 > (Chemical.UPSPackLimit * 2.205)) And (Shipment.ModeNum = ShippingModeCodes.Air) AndAlso Not Chemical.IsVALVIDORUnrestricted() Then
                r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of " & Round(Chemical.UPSPackLimit, 3) & " kg!") & Chemical.ChemicalTag() & vbCr
                CheckInnerWeight = False
            Else
                ' For non-bulk 173.171 only the weights of this chemical and the other 173.171
                ' chemicals in the package are summed. Rounding to two decimals means 16.004
                ' passes and 16.006 fails.
                If Chemical.ShipNonBulk AndAlso Chemical.NonBulk = "173.171" Then
                    'Limit to 173.171 on a Passenger Aircraft is 7.3 kg or 16 lbs

                    dblNetWeight = Chemical.Weight * Chemical.InnerQty

                    strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, Sum(Weight * InnerQty) As TotWeightInlbs FROM ShipChemical " &
                                             "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID &
                                             " AND ShipChemical.NonBulk = '173.171' AND ShipChemical.ValidChemical <> 0 "

                    If Sys.objCommonDB.OpenArraySet(strSQL, objInnerPackSet) Then
                        If Not objInnerPackSet.IsEmptySet() Then
                            dblNetWeight += objInnerPackSet.DefField("TotWeightInlbs").Value(dbNullToAny)
                        End If
                    End If

                    If Math.Round(dblNetWeight, 2) > 16 Then
                        r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of 7.3 kg (173.171)!") & Chemical.ChemicalTag() & vbCr
                        CheckInnerWeight = False
                        Exit Function
                    End If
                End If

                ' dblTotalPackage is replaced by this chemical's total alone, so the Excepted
                ' check below also sees only this chemical in AirMail mode. For example, 5 × 4 ×
                ' 1.5 = 30 passes and 31 fails.
                If Chemical.RegUnits = "KG" AndAlso Chemical.ShipExc AndAlso Shipment.ModeNum = ShippingModeCodes.AirMail Then         ' Limit is 30.0 kg
                    dblTotalPackage = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
                    If dblTotalPackage > 30.1 Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 47, "") & Chemical.ChemicalTag() & vbCr
                    End If
                End If

                ' Any WeightType other than "KG" is treated as pounds. This message is not passed
                ' through GetErrorDesc and gets no chemical tag.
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

                ' If no Excepted row matches, both limits stay 0, so any positive total or inner
                ' quantity fails.
                If Package.Excepted AndAlso Len(Trim(Chemical.EQValue)) > 0 Then
                    dblExceptedInner = 0.0#
                    dblOuter = 0.0#

                    strSQL = "SELECT EInner, EOuter FROM Excepted WHERE RegType = " & Shipment.RegType & " AND EQValue = '" & Replace(Trim(Chemical.EQValue), "'", "''") & "'"
                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objExceptedSet) Then
                        If Not objExceptedSet.IsEmptySet() Then
                            dblExceptedInner = objExceptedSet.DefField("EInner").Value(dbNullToAny)
                            dblOuter = objExceptedSet.DefField("EOuter").Value(dbNullToAny)
                        End If
                    End If

                    If dblTotalPackage > dblOuter Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 57, "The maximum total package quantity allowed for Excepted Quantity is " & Str(dblOuter) & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag() & vbCr
                        Exit Function
                    End If
                    If dblInner < dblDepth Then dblDepth = dblInner
                    If dblInner > dblExceptedInner Then
                        CheckInnerWeight = False
                        r_strError = GetErrorDesc(Sys, 58, "The maximum Inner Receptacle quantity allowed for Excepted Quantity is " & dblExceptedInner & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag() & vbCr
                        Exit Function
                    End If
                End If

                ' Limited-quantity checks apply to truck, bus and vessel modes only. The LTDQTY
                ' row for the chemical's restriction code supplies net and gross limits, and a
                ' negative limit disables that check.
                If (Shipment.ModeNum = ShippingModeCodes.Truck Or Shipment.ModeNum = ShippingModeCodes.Bus Or Shipment.ModeNum = ShippingModeCodes.Vessel) AndAlso Chemical.ShipExc _
                AndAlso Len(Trim(Chemical.LTDQTYRestrict)) > 0 Then

                    strSQL = "SELECT Glass, Metal, MaxNetWeight, MaxGrossWeight, UnitsAbbr, ErrorMessage FROM LTDQTY " &
                             "WHERE Code = '" & Replace(Chemical.LTDQTYRestrict(), "'", "''") & "'"

                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objLtdSet) Then
                        If Not objLtdSet.IsEmptySet() Then
                            If objLtdSet.DefField("MaxNetWeight").Value(dbNullToAny) >= 0 Then
                                ' With kg units the net weight is divided by 2.205. For example,
                                ' 11.025 × 2 = 22.05 becomes 10 kg. Otherwise the quantity total
                                ' in RegUnits is compared directly.
                                If objLtdSet.DefField("UnitsAbbr").Value(dbNullToAny) = "kg" Then
                                    dblNetWeight = (Chemical.Weight * Chemical.InnerQty) / 2.205
                                    If dblNetWeight > objLtdSet.DefField("MaxNetWeight").Value(dbNullToAny) Then
                                        CheckInnerWeight = False
                                        ' The reference cited is Exceptions when it equals
                                        ' 173.230, otherwise 173.27(f). A non-blank ErrorMessage
                                        ' on the LTDQTY row replaces this text.
                                        strError = "The maximum total package quantity allowed for this mode is " & objLtdSet.DefField("MaxNetWeight").Value(dbNullToAny) & " kg - " & IIf(Chemical.Exceptions = "173.230", Chemical.Exceptions, "173.27(f)") & "!"
                                        If Len(Trim(objLtdSet.DefField("ErrorMessage").Value(dbNullToAny))) > 0 Then
                                            strError = objLtdSet.DefField("ErrorMessage").Value(dbNullToAny)
                                        End If
                                        r_strError = GetErrorDesc(Sys, 55, strError) & Chemical.ChemicalTag() & vbCr
                                        Exit Function
                                    End If
                                Else
                                    dblTotalPackage = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
                                    If dblTotalPackage > objLtdSet.DefField("MaxNetWeight").Value(dbNullToAny) Then
                                        CheckInnerWeight = False
                                        strError = "The maximum total package quantity allowed for this mode is " & objLtdSet.DefField("MaxNetWeight").Value(dbNullToAny) & " " & Chemical.RegUnits & " - 173.27(f)" & "!"
                                        If Len(Trim(objLtdSet.DefField("ErrorMessage").Value(dbNullToAny))) > 0 Then
                                            strError = objLtdSet.DefField("ErrorMessage").Value(dbNullToAny)
                                        End If
                                        r_strError = GetErrorDesc(Sys, 55, strError) & Chemical.ChemicalTag() & vbCr
                                        Exit Function
                                    End If
                                End If
                            End If

                            ' A package weight in "lbs" is converted to kg and rounded to three
                            ' places, so 44.1 lbs becomes 20 kg. Any other WeightType is compared
                            ' as is.
                            If objLtdSet.DefField("MaxGrossWeight").Value(dbNullToAny) >= 0 Then
                                dblGrossWeight = Package.Weight
                                If LCase(Package.WeightType) = "lbs" Then
                                    dblGrossWeight = Package.Weight / 2.205
                                    dblGrossWeight = Round(dblGrossWeight, 3)
                                End If
                                If dblGrossWeight > objLtdSet.DefField("MaxGrossWeight").Value(dbNullToAny) Then
                                    strError = "Your Shipment is Over the Package Weight Limit of " & objLtdSet.DefField("MaxGrossWeight").Value(dbNullToAny) & " for Limited Quanity shipments on an Aircraft!"
                                    If Len(Trim(objLtdSet.DefField("ErrorMessage").Value(dbNullToAny))) > 0 Then
                                        strError = objLtdSet.DefField("ErrorMessage").Value(dbNullToAny)
                                    End If
                                    r_strError = GetErrorDesc(Sys, 42, strError) & Chemical.ChemicalTag() & vbCr
                                    CheckInnerWeight = False
                                    Exit Function
                                Else
                                End If
                            Else
                            End If
                        Else
                        End If
                    Else
                    End If
                Else
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns False, with the exceeded limit in r_dblAllowed, as soon as the package total exceeds
    ''' the limit of this chemical or of any other valid, non-class-7 chemical in the package.
    ''' r_dblAllowed is changed only on failure.
    ''' </summary>
    Private Function CheckLowestNetQty(v_dblTotalPackage As Double, ByRef r_dblAllowed As Double) As Boolean

        Dim objNetLimitSet As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim blnOK As Boolean, dblLimit As Double
        Dim strPermits As String

        Dim objTest As clsChemical
        Dim strError As String


        CheckLowestNetQty = True
        strError = ""

        If Chemical.ClassDOT = "7" Then
            Exit Function
        End If

        'Skip Single Package checks
        If Not Chemical.SinglePack Then
            ' The total is compared with Chemical.Allowed as it stands after CalcVariables.
            CalcVariables(Shipment, Chemical)
            If v_dblTotalPackage > Chemical.Allowed And Not (Chemical.NonBulk = "173.171" And Chemical.ShipNonBulk) Then
                ' Non-single-pack chemicals, other than non-bulk 173.171, fail at once when the
                ' package total exceeds their own recalculated Allowed.
                CheckLowestNetQty = False
                r_dblAllowed = Chemical.Allowed
                Exit Function
            End If
        End If

        ' Class 7 has already returned, so this block runs for exactly the same chemicals as the
        ' one above. It calls CalcVariables again before fetching the inner limit.
        If Not Chemical.SinglePack And Not Chemical.ClassDOT = "7" Then

            CalcVariables(Shipment, Chemical)

            dblLimit = GetInnerLimit(Sys, Shipment, Package, Chemical, Chemical.InnerPackID, Chemical.InnerPackaging, Chemical.InnerColumn, "", True)

            ' The inner limit is capped at Allowed unless the chemical ships in bulk.
            If dblLimit > Chemical.Allowed And Not Chemical.ShipBulk Then  '210623 - reset Limit to Quantity on Passenger Aircraft
                dblLimit = Chemical.Allowed
            End If

            If v_dblTotalPackage > dblLimit And Not (Chemical.NonBulk = "173.171" And Chemical.ShipNonBulk) Then
                CheckLowestNetQty = False
                r_dblAllowed = dblLimit
                Exit Function
            End If

        End If

        ' Each other chemical in the package is loaded into a fresh clsChemical and tested against
        ' the whole package total. The non-bulk 173.171 exemption applies only to the current
        ' chemical, not to these.
        strSQL = "SELECT ChemicalID FROM ShipChemical " &
                 "WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID &
                 " AND ShipChemical.ValidChemical <> 0 AND ShipChemical.Class <> '7'"

        If Sys.objCommonDB.OpenArraySet(strSQL, objNetLimitSet) Then
            With objNetLimitSet
                If Not .IsEmptySet Then
                    .MoveFirst()
                    While Not .EOF = True
                        objTest = New clsChemical

                        objTest.Sys = Sys
                        objTest.Shipment = Shipment
                        objTest.Package = Package
                        objTest.ChemicalID = .DefField("ChemicalID").Value(dbNullToAny)
                        objTest.LoadChemical()

                        If Not objTest.SinglePack And Not objTest.ClassDOT = "7" Then
                            CalcVariables(Shipment, objTest)
                            dblLimit = GetInnerLimit(Sys, Shipment, Package, objTest, objTest.InnerPackID, objTest.InnerPackaging, objTest.InnerColumn, "", True)

                            If dblLimit > objTest.Allowed And Not objTest.ShipBulk Then  '210623 - reset Limit to Quantity on Passenger Aircraft
                                dblLimit = objTest.Allowed
                            End If

                            ' The first exceeded limit is returned, which need not be the lowest.
                            ' For example, with a total of 10 and limits of 12 here and then 8,
                            ' the function fails with 8.
                            If v_dblTotalPackage > dblLimit Then
                                CheckLowestNetQty = False
                                r_dblAllowed = dblLimit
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
