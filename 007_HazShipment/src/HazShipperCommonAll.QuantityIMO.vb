' Checks a hazardous chemical's quantity against IMO packing rules, and against fixed
' inner-receptacle and package limits, returning True when it passes. CheckQuantityIMO picks one
' of three paths: excepted quantity, limited quantity, or packing-instruction rules read from
' IMORegs and IMORegsDetail. It leaves the applied limit in r_dblLimitCheck, then adds the other
' chemicals already stored for the same package to check the package weight. CheckInnerWeightFedEx
' picks tiers from a limit type and the inner packaging code. Both report failures through
' r_strError, built from GetErrorDesc plus the chemical's tag, and most failures zero the
' offending quantity or weight unless the call is check-only.
Imports System.Math

Partial Public Module HazShipperCommonAll

#Region "Check Shipment Functions"

    ''' <summary>
    ''' Returns True unless a rule fails, and r_strError is assigned only on failure, so callers
    ''' should clear it first. r_dblLimitCheck returns the limit that was applied, or 9999 when an
    ''' early exit skips every rule. v_intInnerColumn picks the inner material column (1, 8 and 9
    ''' are the glass group). A v_strInnerPackID of "NONE" switches the comparison from one inner
    ''' receptacle to the whole package.
    ''' </summary>
    Function CheckQuantityIMO(ByVal Sys As CommonSystem.clsSystem, ByVal Shipment As clsShipment, ByVal Package As clsPackage, ByVal Chemical As clsChemical, ByVal v_strInnerPackID As String, ByRef r_strError As String, v_intInnerColumn As Integer, Optional ByRef r_dblLimitCheck As Double = 0, Optional ByVal v_blnCheckOnly As Boolean = False) As Boolean

        Dim arsIMORegs As CommonDBLayer.Arrayset = Nothing
        Dim arsIMOPack As CommonDBLayer.Arrayset = Nothing
        Dim arsIMORegCalc As CommonDBLayer.Arrayset = Nothing
        Dim arsExcepted As CommonDBLayer.Arrayset = Nothing
        Dim dblTotalOver As Double
        Dim dblExceptMin As Double
        Dim dblExceptMax As Double
        Dim dblOuterMax As Double
        Dim dblLimit As Double
        Dim dblMax As Double
        Dim dblchec As Double
        Dim strPackID As String
        Dim strUNID As String
        Dim strSQL As String

        ' These defaults mean "pass with a large limit", which is what callers see after any early
        ' exit before a limit is set.
        CheckQuantityIMO = True
        r_dblLimitCheck = 9999

        ' Class 7 and NONHAZ chemicals pass immediately and are never checked.
        If Chemical.ClassDOT = "7" Then Exit Function

        If Chemical.UNNum = "NONHAZ" Then Exit Function
        'ACCOUNT FOR MULTIPLE PACKAGES

        If Package.Excepted And Len(Trim(Chemical.EQValue)) > 0 Then
            ' Excepted packages with an EQ value use the Excepted row for the shipment's RegType:
            ' EInner caps one inner receptacle and EOuter caps the whole package.
            Call Sys.objHazCommonDB.OpenArraySet("SELECT EInner, EOuter FROM Excepted WHERE RegType = " & Shipment.RegType & " AND EQValue = '" & Replace(Trim(Chemical.EQValue), "'", "''") & "'", arsExcepted)
            dblExceptMin = 0
            dblExceptMax = 0

            ' dblchec is one receptacle and dblTotalOver is the package total; e.g. Qty 0.03,
            ' InnerQty 10 and Multiplier 1 give 0.03 and 0.3.
            dblchec = Chemical.Qty * Chemical.Multiplier
            dblTotalOver = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

            ' With no matching row both limits stay 0, so any positive quantity fails the outer
            ' check.
            If Not arsExcepted Is Nothing Then
                If Not arsExcepted.IsEmptySet Then
                    dblExceptMin = arsExcepted.DefField("EInner").Value(-1)
                    dblExceptMax = arsExcepted.DefField("EOuter").Value(-1)
                End If
            End If

            ' The outer check runs first. Only when it passes does EInner become the reported
            ' limit, and only if it is under the 9999 default.
            If dblTotalOver > dblExceptMax Then
                CheckQuantityIMO = False
                r_strError = GetErrorDesc(Sys, 57, "The maximum total package quantity allowed for Excepted Quantity is " & Str(dblExceptMax) & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag() & vbCr
                If Not v_blnCheckOnly Then
                    Chemical.Qty = 0
                End If
            Else
                If dblExceptMin < r_dblLimitCheck Then r_dblLimitCheck = dblExceptMin

                If dblchec > dblExceptMin Then
                    CheckQuantityIMO = False
                    r_strError = GetErrorDesc(Sys, 58, "The maximum Inner Receptacle quantity allowed for Excepted Quantity is " & dblExceptMin & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag() & vbCr
                    If Not v_blnCheckOnly Then
                        Chemical.Qty = 0
                    End If
                End If
            End If
            ' Excepted packages never reach the IMO lookups or the package weight check below.
            Exit Function
        End If

        ' Limited-quantity chemicals take their limit straight from LTDLimit and skip every table
        ' lookup, so both arraysets stay Nothing on this path.
        If Chemical.IMOLTDQTY Then
            dblchec = Chemical.Qty * Chemical.Multiplier
            r_dblLimitCheck = Chemical.LTDLimit
        Else
            strPackID = Chemical.IMOInstruction
            strUNID = Chemical.UNNum

            ' Instructions starting with T or LP need at least 400 per receptacle for KG units, or
            ' 450 otherwise. Below that the check fails without zeroing Qty. T instructions pass
            ' once the minimum is met, while LP goes on to the table lookup.
            If UCase(Left(Chemical.IMOInstruction, 1)) = "T" Or UCase(Left(Chemical.IMOInstruction, 2)) = "LP" Then
                dblchec = Chemical.Qty * Chemical.Multiplier
                If Chemical.RegUnits = "KG" Then
                    dblLimit = 400.0#
                Else
                    dblLimit = 450.0#
                End If

                If dblchec < dblLimit Then
                    CheckQuantityIMO = False
                    r_strError = GetErrorDesc(Sys, 78, "") & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If

                If UCase(Left(Chemical.IMOInstruction, 1)) = "T" Then Exit Function
            End If

            ' Looks up the instruction row for this UN number and falls back to the row whose UNID
            ' is 'ALL'. If neither exists, the chemical passes unchecked.
            strSQL = "SELECT * FROM IMORegs WHERE PackID = '" & Replace(strPackID, "'", "''") & "' AND UNID = '" & Replace(strUNID, "'", "''") & "'"
            Call Sys.objHazCommonDB.OpenArraySet(strSQL, arsIMORegs)
            If Not arsIMORegs Is Nothing Then
                If arsIMORegs.IsEmptySet Then
                    strUNID = "ALL"
                    strSQL = "SELECT * FROM IMORegs WHERE PackID = '" & Replace(strPackID, "'", "''") & "' AND UNID = '" & strUNID & "'"
                    Call Sys.objHazCommonDB.OpenArraySet(strSQL, arsIMORegs)
                    If arsIMORegs.IsEmptySet Then 'MUST HAVE ONE OR THE OTHER OR CAN NOT CHECK
                        Exit Function
                    End If
                End If
            End If

            ' Detail rows match the first two characters of the outer package type as a prefix, so
            ' an outer type starting "AB" matches PackType 'AB%'. Rows must also match the packing
            ' style: S for single, C for combination, and B rows are accepted for either.
            strSQL = "SELECT * FROM IMORegsDetail WHERE IMORegsID = " & arsIMORegs.DefField("IMORegsID").Value(-1) & " AND PackType Like '" & Replace(Left(Package.OuterType, 2), "'", "''") & "%' AND " & "(TypeOfPacking = '" & IIf(Chemical.SinglePack, "S", "C") & "' OR TypeOfPacking = 'B')"


            Call Sys.objHazCommonDB.OpenArraySet(strSQL, arsIMORegCalc)
            If arsIMORegCalc Is Nothing Then Exit Function

            ' When no row matches the prefix, a PackType 'ALL' row is tried. Finding neither fails
            ' with a message naming the packaging, instruction and style.
            If arsIMORegCalc.IsEmptySet Then
                strSQL = "SELECT * FROM IMORegsDetail WHERE IMORegsID = " & arsIMORegs.DefField("IMORegsID").Value(-1) & " AND PackType = 'ALL' AND " & "(TypeOfPacking = '" & IIf(Chemical.SinglePack, "S", "C") & "' OR TypeOfPacking = 'B')"
                Call Sys.objHazCommonDB.OpenArraySet(strSQL, arsIMORegCalc)
                If arsIMORegCalc Is Nothing Then Exit Function

                If arsIMORegCalc.IsEmptySet Then
                    CheckQuantityIMO = False
                    r_strError = GetErrorDesc(Sys, 77, "Please select another type of packaging!  " & Package.OuterType & " is not allowed with Packing Instruction " & strPackID & " for " & IIf(Chemical.SinglePack, "Single", "Combination") & " Packaging!") & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If

                ' On the 'ALL' fallback only, a nonzero OverRideInnerLimit copies the detail row's
                ' per-material limits onto the in-memory instruction row. The inner-limit
                ' selection below then reads these overrides instead of the instruction's own
                ' values.
                If arsIMORegCalc.DefField("OverRideInnerLimit").Value(-1) <> 0 Then

                    arsIMORegs.DefField("GlassLimit").Value(-1) = arsIMORegCalc.DefField("GlassLimit").Value(-1)
                    arsIMORegs.DefField("PlasticsLimit").Value(-1) = arsIMORegCalc.DefField("PlasticsLimit").Value(-1)
                    arsIMORegs.DefField("MetalLimit").Value(-1) = arsIMORegCalc.DefField("MetalLimit").Value(-1)
                    arsIMORegs.DefField("PaperLimit").Value(-1) = arsIMORegCalc.DefField("PaperLimit").Value(-1)
                    arsIMORegs.DefField("FiberLimit").Value(-1) = arsIMORegCalc.DefField("FiberLimit").Value(-1)
                    arsIMORegs.DefField("TextileLimit").Value(-1) = arsIMORegCalc.DefField("TextileLimit").Value(-1)
                    arsIMORegs.DefField("RubberLimit").Value(-1) = arsIMORegCalc.DefField("RubberLimit").Value(-1)
                    arsIMORegs.DefField("WoodLimit").Value(-1) = arsIMORegCalc.DefField("WoodLimit").Value(-1)

                End If
            End If

            ' Resets the limit to 0, so a material column or packing group that matches no case
            ' leaves a limit that any positive quantity exceeds.
            r_dblLimitCheck = 0

            ' Param to account for inner container not of STD Inner Pack
            'Crash when Inner Packaging is not standard
            If v_strInnerPackID <> "NONE" Then '1/21/2010 DR12121
                If Not arsIMORegs.IsEmptySet Then
                    ' With a standard inner pack, the limit is the material's inner limit for one
                    ' receptacle. A nonzero NoInnerLimit instead gives 400 for KG units, or 450
                    ' otherwise.
                    If arsIMORegs.DefField("NoInnerLimit").Value(-1) = 0 Then
                        Select Case v_intInnerColumn
                            Case 1, 8, 9 'GLASS-PORCELAIN-STONEWARE
                                r_dblLimitCheck = arsIMORegs.DefField("GlassLimit").Value(-1)
                            Case 2
                                r_dblLimitCheck = arsIMORegs.DefField("PlasticsLimit").Value(-1)
                            Case 3
                                r_dblLimitCheck = arsIMORegs.DefField("MetalLimit").Value(-1)
                            Case 4
                                r_dblLimitCheck = arsIMORegs.DefField("PaperLimit").Value(-1)
                            Case 5
                                r_dblLimitCheck = arsIMORegs.DefField("FiberLimit").Value(-1)
                            Case 6
                                r_dblLimitCheck = arsIMORegs.DefField("TextileLimit").Value(-1)
                            Case 7
                                r_dblLimitCheck = arsIMORegs.DefField("RubberLimit").Value(-1)
                        End Select
                    Else
                        If Chemical.RegUnits = "KG" Then
                            r_dblLimitCheck = 400.0#
                        Else
                            r_dblLimitCheck = 450.0#
                        End If
                    End If
                End If
                dblchec = Chemical.Qty * Chemical.Multiplier
            Else
                ' Without an inner pack, the whole package quantity is compared with the packing
                ' group's outer limit. A group whose flag is 0 gives a limit of 0. NoOuterLimit
                ' gives 400 or 450 for P instructions and 1000000 for others, and any group other
                ' than I, II or III keeps 0.
                If Not arsIMORegCalc.IsEmptySet Then 'PROTECT AGAINST BLANK PACKTYPE
                    Select Case Chemical.PKGroup
                        Case "I"
                            If arsIMORegCalc.DefField("PGI").Value(-1) = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    r_dblLimitCheck = arsIMORegCalc.DefField("PGIOuterLimits").Value(-1)
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400.0#
                                        Else
                                            r_dblLimitCheck = 450.0#
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000.0#
                                    End If
                                End If
                            End If
                        Case "II"
                            If arsIMORegCalc.DefField("PGII").Value(-1) = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    r_dblLimitCheck = arsIMORegCalc.DefField("PGIIOuterLimits").Value(-1)
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400.0#
                                        Else
                                            r_dblLimitCheck = 450.0#
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000.0#
                                    End If
                                End If
                            End If
                        Case "III"
                            If arsIMORegCalc.DefField("PGIII").Value(-1) = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    r_dblLimitCheck = arsIMORegCalc.DefField("PGIIIOuterLimits").Value(-1)
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400.0#
                                        Else
                                            r_dblLimitCheck = 450.0#
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000.0#
                                    End If
                                End If
                            End If
                    End Select
                End If
                ' The package quantity here multiplies in InnerQty; e.g. Qty 0.5, InnerQty 4 and
                ' Multiplier 1 give 2.
                dblchec = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            End If

            ' For groups I, II and III, the group's name selects the PG flag column. A false flag
            ' fails with a prohibition message before the quantity comparison and leaves Qty
            ' unchanged.
            If Left(Chemical.PKGroup, 1) = "I" Then
                If arsIMORegCalc.Fields("PG" & Trim(Chemical.PKGroup)).Value = False Then
                    CheckQuantityIMO = False
                    r_strError = GetErrorDesc(Sys, 76, "Packing Group " & Chemical.PKGroup & " is prohibited with this type of Packaging!") & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If
            End If
        End If

        ' This comparison is shared by the limited-quantity and instruction paths. E.g. an inner
        ' limit of 1 with Qty 0.5 and Multiplier 4 gives 2 > 1, which fails and zeroes Qty unless
        ' the call is check-only.
        If dblchec > r_dblLimitCheck Then
            CheckQuantityIMO = False
            r_strError = GetErrorDesc(Sys, 53, "Inner Receptacle volume is greater than the allowed amount of  " & r_dblLimitCheck & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag() & vbCr
            If Not v_blnCheckOnly Then
                Chemical.Qty = 0
            End If
            Exit Function
        End If

        ' Param to acount for INNAVO code
        'Crash when Inner Packaging is not standard
        If v_strInnerPackID <> "NONE" Then '1/21/2010 DR12121
            'FIND MAX LBS
            If Chemical.IMOLTDQTY Then
                ' Limited quantity uses a fixed package weight limit of 30.
                dblMax = 30
            Else
                If Not arsIMORegCalc.IsEmptySet Then
                    Select Case Chemical.PKGroup
                        Case "I"
                            If arsIMORegCalc.DefField("PGI").Value(-1) = 0 Then
                                dblMax = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    dblMax = arsIMORegCalc.DefField("PGIOuterLimits").Value(-1)
                                Else
                                    dblMax = 100000
                                End If
                            End If
                        Case "II"
                            If arsIMORegCalc.DefField("PGII").Value(-1) = 0 Then
                                dblMax = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    dblMax = arsIMORegCalc.DefField("PGIIOuterLimits").Value(-1)
                                Else
                                    dblMax = 100000
                                End If
                            End If
                        Case "III"
                            If arsIMORegCalc.DefField("PGIII").Value(-1) = 0 Then
                                dblMax = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    dblMax = arsIMORegCalc.DefField("PGIIIOuterLimits").Value(-1)
                                Else
                                    dblMax = 100000
                                End If
                            End If
                        Case Else                                       'No packing group assigned to Chemical
                            If arsIMORegCalc.DefField("PGI").Value(-1) = 0 Then
                                dblMax = 0
                            Else
                                If arsIMORegCalc.DefField("NoOuterLimit").Value(-1) = 0 Then
                                    dblMax = arsIMORegCalc.DefField("PGIOuterLimits").Value(-1)
                                Else
                                    dblMax = 100000
                                End If
                            End If
                    End Select
                End If
            End If

            ' Package totals start with this chemical's values. The query then adds sums over the
            ' other valid, hazardous, non-class-7 chemicals in the same package. This chemical's
            ' ID is excluded so its stored row is not counted a second time.
            dblOuterMax = Chemical.Weight * Chemical.InnerQty
            dblTotalOver = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

            'GET OTHER CHEMICAL WEIGHT ON SHIPMENT
            strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, " & _
                   "Sum(Weight * InnerQty) As TotWeightInlbs " & _
                "FROM ShipChemical WHERE PackageID = " & Package.PackageID & _
                   " AND ChemicalID <> " & Chemical.ChemicalID & _
                   " AND ShipChemical.UNNum <> 'NONHAZ' AND ShipChemical.ValidChemical <> 0" & _
                   " AND ShipChemical.Class <> '7'"
            ' These sums come from objCommonDB, while the regulation lookups above use
            ' objHazCommonDB.
            Call Sys.objCommonDB.OpenArraySet(strSQL, arsIMOPack)

            If Not arsIMOPack Is Nothing Then
                If Not arsIMOPack.IsEmptySet Then
                    dblTotalOver = dblTotalOver + arsIMOPack.DefField("TotalPackage").Value(-1)
                    dblOuterMax = dblOuterMax + arsIMOPack.DefField("TotWeightInlbs").Value(-1)
                End If
            End If

            If dblTotalOver > 999999 Then dblTotalOver = 0

            ' Summed weights are compared with dblMax × 2.205, matching the pounds-named total
            ' against a limit the message gives in kg. E.g. dblMax 30 allows up to 66.15, and a
            ' dblMax of 0 fails any positive weight. This failure leaves Qty and the limit
            ' unchanged.
            If dblOuterMax > dblMax * 2.205 Then
                r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of " & Round(dblMax, 3) & " kg!") & Chemical.ChemicalTag() & vbCr
                CheckQuantityIMO = False
            Else
                'SWITCH THE SPECIAL CODE P520 NOT ALLOWED FOR GLASS/PORCELAIN OR STONE
                If Chemical.IMOInstruction = "P520" And (v_intInnerColumn = 1 Or v_intInnerColumn = 8 Or v_intInnerColumn = 9) And Not Left(Chemical.PackMethod, 3) = "OP7" And Not Chemical.PackMethod = "OP8" Then
                    CheckQuantityIMO = False
                    r_dblLimitCheck = 0
                    If Not v_blnCheckOnly Then Chemical.Qty = 0
                    r_strError = GetErrorDesc(Sys, 82, "") & Chemical.ChemicalTag() & vbCr
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Checks liter chemicals against receptacle and package limits chosen by v_lngLimitType and by
    ''' whether v_strInnerPackaging starts with ".SIN". Kilogram chemicals are checked against a
    ''' package weight of 70. Every failure requires v_blnCheckOnly to be False, so in check-only
    ''' mode the function returns True and only sets r_dblMaxInnerVolume for liter chemicals.
    ''' </summary>
    Function CheckInnerWeightFedEx(ByRef Sys As CommonSystem.clsSystem, ByRef Shipment As clsShipment, ByRef Package As clsPackage, ByRef Chemical As clsChemical, ByRef r_strError As String, ByRef r_dblMaxInnerVolume As Double, ByVal v_blnCheckOnly As Boolean, ByVal v_lngLimitType As Long, ByVal v_strInnerPackaging As String) As Boolean

        Dim dblMaxIR As Double
        Dim dblMaxLimit As Double
        Dim dblChem As Double
        Dim dblWeight As Double

        CheckInnerWeightFedEx = True

        If Chemical.UNNum = "NONHAZ" Then Exit Function
        If Chemical.ShippingUnits = "L" Then

            ' dblChem is one inner receptacle and dblWeight is the package total; e.g. Qty 0.25,
            ' InnerQty 8 and Multiplier 1 give 0.25 and 2.
            dblChem = Chemical.Qty * Chemical.Multiplier
            dblWeight = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

            ' Types 1, 4, 8 and 9 take tiered limits by receptacle size. Select Case uses the
            ' first match, so a boundary value such as 0.5 falls in the lower tier, with limit 3.
            ' Receptacles above 4 or below 0 match no tier and leave both limits at 0. Every other
            ' type, including 2, gets 16 and 50.
            Select Case v_lngLimitType
                Case 1, 4, 8, 9

                    Select Case dblChem
                        Case 0 To 0.5
                            dblMaxIR = 3
                            dblMaxLimit = 25

                        Case 0.5 To 1
                            dblMaxIR = 6
                            dblMaxLimit = 25

                        Case 1 To 2
                            dblMaxIR = 8
                            dblMaxLimit = 25

                        Case 2 To 4
                            dblMaxIR = 8
                            dblMaxLimit = 25

                    End Select

                Case Else 'CARGO
                    dblMaxIR = 16
                    dblMaxLimit = 50
            End Select

            ' Exactly one receptacle cap applies to liter chemicals: 4 for non-.SIN packaging
            ' outside type 2, 32 for .SIN packaging, and 8 for type 2 without .SIN.
            If Left(UCase(v_strInnerPackaging), 4) <> ".SIN" And v_lngLimitType <> 2 Then
                r_dblMaxInnerVolume = 4
                If dblChem > 4 And Not v_blnCheckOnly Then
                    CheckInnerWeightFedEx = False
                    Chemical.Qty = 0
                    r_strError = GetErrorDesc(Sys, 48, "") & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If
            End If

            If Left(UCase(v_strInnerPackaging), 4) = ".SIN" Then
                r_dblMaxInnerVolume = 32
                If dblChem > 32 And Not v_blnCheckOnly Then
                    CheckInnerWeightFedEx = False
                    Chemical.Qty = 0
                    r_strError = GetErrorDesc(Sys, 49, "") & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If
            End If

            If v_lngLimitType = 2 And Left(UCase(v_strInnerPackaging), 4) <> ".SIN" Then
                r_dblMaxInnerVolume = 8

                If dblChem > 8 And Not v_blnCheckOnly Then
                    CheckInnerWeightFedEx = False
                    Chemical.Qty = 0
                    r_strError = "The Maximum Inner Package Limit for This Mode is 8L" & Chemical.ChemicalTag() & vbCr
                    Exit Function
                End If
            End If

            ' Package checks apply only to non-.SIN packaging. Total liters above dblMaxIR zero
            ' Qty; otherwise InnerQty × Weight above dblMaxLimit zeroes Weight, with error 72 for
            ' the 25 tier and 73 for 50. E.g. type 1 with receptacle 0.25 and total 2 passes
            ' against 3.
            If dblWeight > dblMaxIR And Left(UCase(v_strInnerPackaging), 4) <> ".SIN" And Not v_blnCheckOnly Then
                CheckInnerWeightFedEx = False
                Chemical.Qty = 0
                r_strError = GetErrorDesc(Sys, 45, "Quantity Shipped Greater Than Allowed of " & dblMaxIR & "L!") & Chemical.ChemicalTag() & vbCr
                Exit Function
            ElseIf Chemical.InnerQty * Chemical.Weight > dblMaxLimit And Left(UCase(v_strInnerPackaging), 4) <> ".SIN" And Not v_blnCheckOnly Then
                CheckInnerWeightFedEx = False
                Chemical.Weight = 0
                If dblMaxLimit = 25 Then
                    r_strError = GetErrorDesc(Sys, 72, "") & Chemical.ChemicalTag() & vbCr
                Else
                    r_strError = GetErrorDesc(Sys, 73, "") & Chemical.ChemicalTag() & vbCr
                End If
                Exit Function
            End If

        ElseIf UCase(Chemical.ShippingUnits) = "KG" And Package.Weight > 70 And Not v_blnCheckOnly Then
            CheckInnerWeightFedEx = False
            Package.Weight = 0
            r_strError = GetErrorDesc(Sys, 50, "") & Chemical.ChemicalTag() & vbCr
            Exit Function
        End If

    End Function

#End Region

End Module
