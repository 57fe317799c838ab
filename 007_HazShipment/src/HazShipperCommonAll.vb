' Checks one chemical's quantity in a package against packing limits read from the Excepted,
' TDGRegs and TDGRegsDetail tables and, for inner receptacles, against the summed weight of the
' package's other chemicals in ShipChemical. The single function takes its exits in order: skipped
' classes first, then the Excepted path, then the LTD-quantity or packing-instruction path, then a
' per-receptacle or per-packing-group limit compared with the chemical's own quantity, and finally
' the package-wide inner weight check. It returns True when the quantity passes, puts a message in
' r_strError on failure, and passes the applicable limit back through r_dblLimitCheck. Unless the
' caller asks for a check only, some failures also set Chemical.Qty to 0.
Imports VB = Microsoft.VisualBasic

Imports CommonSystem
Imports IxvaRio.clsLookup
Imports CommonDBLayer.CommonDBConnection
Imports CommonDBLayer.CommonDBConnection.Arrayset

Imports TorviLin
Imports CyleNix

Imports CommonDBLayer.CommonDBConnection.clsCommonDBConnection

Partial Public Module HazShipperCommonAll

    '*********************************************************************************
    '*  Function: CheckQuantityTDG()                                                  *
    '*                                                                                *
    '*  Purpose:  Check to see if the Chemical Quantity is within the Limits          *
    '*                                                                                *
    '*  Inputs:   Class/Chemical Quantity                                             *
    '*  Outputs:  Clear Chemical Quantity, Return Message                             *
    '*                                                                                *
    '*********************************************************************************

    Public Function CheckQuantityTDG(ByVal Sys As clsSystem, _
                                     ByVal Shipment As clsShipment, _
                                     ByVal Package As clsPackage, _
                                     ByVal Chemical As clsChemical, _
                                     ByVal v_strInnerPackID As String, _
                                     ByRef r_strError As String, _
                                     ByVal v_intInnerColumn As Integer, _
                                     Optional ByRef r_dblLimitCheck As Double = 0, _
                                     Optional ByVal v_blnCheckOnly As Boolean = False) As Boolean

        ' arrTDGRegs and arrTDGRegsDetails are shared between the limit lookup and the later
        ' checks, so whatever they hold after the fallback queries decides every limit that
        ' follows.
        Dim arrTotalPackageWgt As CommonDBLayer.Arrayset = Nothing
        Dim arrExcepted As CommonDBLayer.Arrayset = Nothing
        Dim arrTDGRegs As CommonDBLayer.Arrayset = Nothing
        Dim arrTDGRegsDetails As CommonDBLayer.Arrayset = Nothing
        Dim blnReturn As Boolean
        Dim strSQL As String

        ' Starts as a pass; each failing check sets it False and assigns r_strError rather than
        ' appending, so the caller sees only the message from the check that failed.
        blnReturn = True


        ' 9999 is what the caller gets back when the function exits early for class 7, for NONHAZ,
        ' or when no TDGRegs row matches; the Excepted path can only lower it.
        r_dblLimitCheck = 9999

        'Skip this Check for Class 7
        If Chemical.ClassDOT = "7" Then
            GoTo e_Exit
        End If

        'Skip this Check for NonHaz
        If Chemical.UNNum = "NONHAZ" Then
            GoTo e_Exit
        End If

        'depending on value from psn in table, is this print or hyper/hypo - 
        'change psn (through form) to print correct packing instructions
        'check pack instruction, pass to receptable

        'skip the rest if what you are dealing with is Size Excepted
        If Package.Excepted And Len(Trim(Chemical.EQValue)) > 0 Then
            Dim M1 As Double
            Dim M2 As Double
            Dim M4 As Double
            Dim M5 As Double

            ' M1 and M2 stay 0 when the Excepted query fails or returns no row, so any positive
            ' quantity then fails the outer check against a limit of 0.
            M1 = 0
            M2 = 0
            ' M4 covers one inner receptacle (Qty times Multiplier) and M5 the whole package
            ' including InnerQty; for example Qty 2, InnerQty 3 and Multiplier 1 give M4 = 2 and
            ' M5 = 6.
            M4 = Chemical.Qty * Chemical.Multiplier
            M5 = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

            strSQL = "SELECT EInner, EOuter FROM Excepted WHERE RegType = " & Shipment.RegType & _
                                           " AND EQValue = '" & Replace(Trim(Chemical.EQValue), "'", "''") & "'"

            If Sys.objHazCommonDB.OpenArraySet(strSQL, arrExcepted) Then
                If Not arrExcepted.IsEmptySet() Then
                    M1 = arrExcepted.DefField("EInner").Value
                    M2 = arrExcepted.DefField("EOuter").Value
                Else

                End If
            End If

            'Check to be sure that this is within the Outer Excepted Limit 
            'Need to Check the EQOuter just like the ERQOuter
            If M5 > M2 Then
                ' The outer test runs first and the inner test only when it passes; with EInner 5
                ' and EOuter 10, M5 = 6 passes, the returned limit drops to 5, and M4 = 2 also
                ' passes.
                blnReturn = False
                r_strError = GetErrorDesc(Sys, 57, "The maximum total package quantity allowed for Excepted Quantity is " & Str(M2) & _
                                               " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                If Not v_blnCheckOnly Then Chemical.Qty = 0
                'M4 should always be less than M1
            Else
                If M1 < r_dblLimitCheck Then
                    r_dblLimitCheck = M1
                End If
                If M4 > M1 Then
                    blnReturn = False
                    r_strError = GetErrorDesc(Sys, 58, "The maximum Inner Receptacle quantity allowed for Excepted Quantity is " & M1 & _
                                                   " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                    If Not v_blnCheckOnly Then Chemical.Qty = 0
                Else
                End If
            End If
            ' The Excepted path never reaches the packing-instruction tables or the package-wide
            ' weight sum below.
            GoTo e_Exit
        End If

        'Get the LTD Qty Amounts
        Dim dblWgtinLbs As Double

        'Added Int to the P200 for v_intInnerColumn = 2 as per DN IMO 00051 Issue 2 on 7/4/2002 (IMOLTDQTY)
        'Need to set up for Class 1-3 because PackType Col is NULL

        If Chemical.IMOLTDQTY Then
            ' For LTD-quantity chemicals the limit is the chemical's own LTDLimit and the weight
            ' covers a single receptacle; no table lookup happens on this path.
            dblWgtinLbs = Chemical.Qty * Chemical.Multiplier
            r_dblLimitCheck = Chemical.LTDLimit
        Else
            Dim strPacking As String
            Dim strPackUN As String
            Dim dblMaxQty As Double

            'Added P200 1,4 for v_intInnerColumn = 2 as per DN IMO 00051 Issue 2 on 7/4/2002 (IMOLTDQTY)
            strPacking = Chemical.IMOInstruction
            strPackUN = Chemical.UNNum

            ' Instructions starting with T or LP demand a minimum rather than a maximum: a
            ' single-receptacle quantity below 400 (KG units) or 450 (other units) fails with
            ' message 78. T instructions stop here once they pass, while LP instructions go on to
            ' the table lookup.
            If UCase(Left(Chemical.IMOInstruction, 1)) = "T" Or UCase(Left(Chemical.IMOInstruction, 2)) = "LP" Then
                dblWgtinLbs = Chemical.Qty * Chemical.Multiplier

                If Chemical.RegUnits = "KG" Then
                    dblMaxQty = 400
                Else
                    dblMaxQty = 450
                End If

                If dblWgtinLbs < dblMaxQty Then
                    blnReturn = False
                    r_strError = GetErrorDesc(Sys, 78, "") & Chemical.ChemicalTag & vbCr
                    GoTo e_Exit
                End If

                If UCase(Left(Chemical.IMOInstruction, 1)) = "T" Then
                    GoTo e_Exit
                End If
            End If

            ' TDGRegs is matched on the packing instruction and the UN number; when no row
            ' matches, the same instruction is tried with UNID 'ALL', and if that is empty too the
            ' function returns True with r_dblLimitCheck still 9999.
            strSQL = "SELECT * FROM TDGRegs WHERE PackID = '" & Replace(strPacking, "'", "''") & "' AND UNID = '" & Replace(strPackUN, "'", "''") & "'"
            If Sys.objHazCommonDB.OpenArraySet(strSQL, arrTDGRegs) Then
                If arrTDGRegs.IsEmptySet() Then
                    strPackUN = "ALL"
                    strSQL = "SELECT * FROM TDGRegs WHERE PackID = '" & Replace(strPacking, "'", "''") & "' AND UNID = '" & Replace(strPackUN, "'", "''") & "'"
                    If Sys.objHazCommonDB.OpenArraySet(strSQL, arrTDGRegs) Then
                        If arrTDGRegs.IsEmptySet() Then
                            GoTo e_Exit
                        End If
                    End If
                End If
            End If

            ' Detail rows are chosen by the first two characters of the outer package type, used
            ' as a prefix, and by TypeOfPacking S for single packs or C for combination packs,
            ' with B rows matching either.
            strSQL = "SELECT * FROM TDGRegsDetail WHERE TDGRegsID = " & arrTDGRegs.DefField("TDGRegsID").Value & _
                     " AND PackType Like '" & Replace(Left(Package.OuterType, 2), "'", "''") & _
                     "%' AND " & _
                     "(TypeOfPacking = '" & IIf(Chemical.SinglePack, "S", "C") & "' OR TypeOfPacking = 'B')"

            If Sys.objHazCommonDB.OpenArraySet(strSQL, arrTDGRegsDetails) Then

                'Added checking for Bug 8051
                If arrTDGRegsDetails.IsEmptySet() Then
                    ' Without a prefix match the detail row with PackType 'ALL' is used; if there
                    ' is none, the packaging is rejected with message 77.
                    strSQL = "SELECT * FROM TDGRegsDetail WHERE TDGRegsID = " & arrTDGRegs.DefField("TDGRegsID").Value & _
                             " AND PackType = 'ALL' AND " & _
                             "(TypeOfPacking = '" & IIf(Chemical.SinglePack, "S", "C") & "' OR TypeOfPacking = 'B')"

                    If Sys.objHazCommonDB.OpenArraySet(strSQL, arrTDGRegsDetails) Then
                        If arrTDGRegsDetails.IsEmptySet() Then
                            blnReturn = False
                            r_strError = GetErrorDesc(Sys, 77, "Please select another type of packaging!  " & _
                                  Package.OuterType & " is not allowed with Packing Instruction " & strPacking & " for " & _
                                       IIf(Chemical.SinglePack, "Single", "Combination") & " Packaging!") & Chemical.ChemicalTag & vbCr

                            GoTo e_Exit
                        Else
                            ' Only on this 'ALL' fallback row can OverRideInnerLimit replace the
                            ' material limits; they are written into the in-memory arrTDGRegs
                            ' fields so the receptacle selection below reads the overridden
                            ' values.
                            If arrTDGRegsDetails.DefField("OverRideInnerLimit").Value <> False Then
                                arrTDGRegs.DefField("GlassLimit").Value = arrTDGRegsDetails.DefField("GlassLimit").Value
                                arrTDGRegs.DefField("PlasticsLimit").Value = arrTDGRegsDetails.DefField("PlasticsLimit").Value
                                arrTDGRegs.DefField("MetalLimit").Value = arrTDGRegsDetails.DefField("MetalLimit").Value
                                arrTDGRegs.DefField("PaperLimit").Value = arrTDGRegsDetails.DefField("PaperLimit").Value
                                arrTDGRegs.DefField("FiberLimit").Value = arrTDGRegsDetails.DefField("FiberLimit").Value
                                arrTDGRegs.DefField("TextileLimit").Value = arrTDGRegsDetails.DefField("TextileLimit").Value
                                arrTDGRegs.DefField("RubberLimit").Value = arrTDGRegsDetails.DefField("RubberLimit").Value
                                arrTDGRegs.DefField("WoodLimit").Value = arrTDGRegsDetails.DefField("WoodLimit").Value
                            End If
                        End If
                    End If
                End If
            End If

            ' From here the limit is rebuilt from zero, so any case that selects nothing leaves a
            ' limit of 0 and fails every positive quantity.
            r_dblLimitCheck = 0
            If v_strInnerPackID <> "NONE" Then
                'Added checking for Bug 8051
                If Not arrTDGRegs.IsEmptySet() Then
                    If arrTDGRegs.DefField("NoInnerLimit").Value = 0 Then
                        ' The inner column picks the material limit: 1, 8 and 9 read GlassLimit,
                        ' and 2 to 7 read the plastics, metal, paper, fiber, textile and rubber
                        ' limits; any other column leaves the limit at 0.
                        Select Case v_intInnerColumn
                            Case 1, 8, 9
                                r_dblLimitCheck = arrTDGRegs.DefField("GlassLimit").Value
                            Case 2
                                r_dblLimitCheck = arrTDGRegs.DefField("PlasticsLimit").Value
                            Case 3
                                r_dblLimitCheck = arrTDGRegs.DefField("MetalLimit").Value
                            Case 4
                                r_dblLimitCheck = arrTDGRegs.DefField("PaperLimit").Value
                            Case 5
                                r_dblLimitCheck = arrTDGRegs.DefField("FiberLimit").Value
                            Case 6
                                r_dblLimitCheck = arrTDGRegs.DefField("TextileLimit").Value
                            Case 7
                                r_dblLimitCheck = arrTDGRegs.DefField("RubberLimit").Value
                        End Select
                    Else 'No limit to the inner receptacle
                        ' When NoInnerLimit is set, the receptacle limit becomes 400 for KG units
                        ' and 450 otherwise.
                        If Chemical.RegUnits = "KG" Then
                            r_dblLimitCheck = 400
                        Else
                            r_dblLimitCheck = 450
                        End If
                        'IMO doesn't limit inner.  TDG doesn't allow UN3316
                        If Chemical.UNNum = "UN3316" Then
                        End If

                    End If
                End If
                ' With an inner receptacle, the weight compared below is a single receptacle and
                ' leaves out InnerQty.
                dblWgtinLbs = Chemical.Qty * Chemical.Multiplier
            Else 'No Inner Limit Applies
                'Added checking for Bug 8051
                If Not arrTDGRegsDetails.IsEmptySet() Then
                    ' Without an inner receptacle the limit comes from the packing-group columns.
                    ' A zero PG flag gives 0, and a zero NoOuterLimit gives that group's outer
                    ' limit. Otherwise P instructions get 400 or 450 depending on units, and all
                    ' other instructions get 1000000. Case Else handles III and any other group
                    ' text with the PGIII columns.
                    Select Case Chemical.PKGroup
                        Case "I"
                            If arrTDGRegsDetails.DefField("PGI").Value = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                    r_dblLimitCheck = arrTDGRegsDetails.DefField("PGIOuterLimits").Value
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400
                                        Else
                                            r_dblLimitCheck = 450
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000
                                    End If
                                End If
                            End If
                        Case "II"
                            If arrTDGRegsDetails.DefField("PGII").Value = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                    r_dblLimitCheck = arrTDGRegsDetails.DefField("PGIIOuterLimits").Value
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400
                                        Else
                                            r_dblLimitCheck = 450
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000
                                    End If
                                End If
                            End If
                        Case Else
                            If arrTDGRegsDetails.DefField("PGIII").Value = 0 Then
                                r_dblLimitCheck = 0
                            Else
                                If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                    r_dblLimitCheck = arrTDGRegsDetails.DefField("PGIIIOuterLimits").Value
                                Else
                                    If UCase(Left(Chemical.IMOInstruction, 1)) = "P" Then
                                        If Chemical.RegUnits = "KG" Then
                                            r_dblLimitCheck = 400
                                        Else
                                            r_dblLimitCheck = 450
                                        End If
                                    Else
                                        r_dblLimitCheck = 1000000
                                    End If
                                End If
                            End If
                    End Select
                End If
                ' The outer comparison uses the whole package quantity, so Qty 2, InnerQty 5 and
                ' Multiplier 1 give 10 to compare against the group limit.
                dblWgtinLbs = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            End If

            ' Groups I, II and III all begin with I, so each is checked against its own PG flag in
            ' the detail row; a False flag rejects with message 76 before any quantity comparison.
            If Left(Chemical.PKGroup, 1) = "I" Then
                If arrTDGRegsDetails.Fields("PG" & Trim(Chemical.PKGroup)).Value = False Then
                    blnReturn = False
                    r_strError = GetErrorDesc(Sys, 76, "Packing Group " & Chemical.PKGroup & " is prohibited with this type of Packaging!") & _
                                                    Chemical.ChemicalTag & vbCr
                    GoTo e_Exit
                End If
            End If
        End If

        ' For example, a weight of 3 against a limit of 2.5 fails here, and Qty is cleared unless
        ' v_blnCheckOnly is True.
        If dblWgtinLbs > r_dblLimitCheck Then 'Total is too HIGH
            blnReturn = False
            'Displays the LTD Qty for a Given Package, not just the Allowed Chemical Qty
            r_strError = GetErrorDesc(Sys, 53, "Inner Receptacle volume is greater than the allowed amount of  " & _
                                    r_dblLimitCheck & _
                                    " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
            If Not v_blnCheckOnly Then Chemical.Qty = 0

        Else ' must subtract or get total from all chemicals
            Dim dblInnerLTDLimit As Double
            Dim dblInnerWgt As Double

            ' The package-wide weight check applies only when an inner receptacle is given;
            ' without one, passing the comparison above ends the function with True.
            If v_strInnerPackID <> "NONE" Then
                ' LTD-quantity chemicals use a fixed 30 here. Otherwise the limit is chosen per
                ' packing group as in the earlier selection, except that NoOuterLimit gives 100000
                ' and Case Else reads the PGI columns. If no detail row exists, the limit stays 0.
                If Chemical.IMOLTDQTY Then
                    'PK3.7.2.***-4   Vehicle to Vehicle LTD is 30KG
                    dblInnerLTDLimit = 30
                Else
                    'Added checking for Bug 8051
                    If Not arrTDGRegsDetails.IsEmptySet() Then
                        Select Case Chemical.PKGroup
                            Case "I"
                                If arrTDGRegsDetails.DefField("PGI").Value = 0 Then
                                    dblInnerLTDLimit = 0
                                Else
                                    If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                        dblInnerLTDLimit = arrTDGRegsDetails.DefField("PGIOuterLimits").Value
                                    Else
                                        dblInnerLTDLimit = 100000
                                    End If
                                End If
                            Case "II"
                                If arrTDGRegsDetails.DefField("PGII").Value = 0 Then
                                    dblInnerLTDLimit = 0
                                Else
                                    If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                        dblInnerLTDLimit = arrTDGRegsDetails.DefField("PGIIOuterLimits").Value
                                    Else
                                        dblInnerLTDLimit = 100000
                                    End If
                                End If
                            Case "III"
                                If arrTDGRegsDetails.DefField("PGIII").Value = 0 Then
                                    dblInnerLTDLimit = 0
                                Else
                                    If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                        dblInnerLTDLimit = arrTDGRegsDetails.DefField("PGIIIOuterLimits").Value
                                    Else
                                        dblInnerLTDLimit = 100000
                                    End If
                                End If
                            Case Else
                                If arrTDGRegsDetails.DefField("PGI").Value = 0 Then
                                    dblInnerLTDLimit = 0
                                Else
                                    If arrTDGRegsDetails.DefField("NoOuterLimit").Value = 0 Then
                                        dblInnerLTDLimit = arrTDGRegsDetails.DefField("PGIOuterLimits").Value
                                    Else
                                        dblInnerLTDLimit = 100000
                                    End If
                                End If
                        End Select
                    End If
                End If
                'Inner looks at the inner weight when calculating the Total Weight
                dblInnerWgt = Chemical.Weight * Chemical.InnerQty
                ' dblInnerWgt accumulates Weight times InnerQty, while dblWgtinLbs accumulates
                ' quantity times InnerQty times Multiplier; both start from this chemical and then
                ' add the other chemicals.
                dblWgtinLbs = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier

                ' Determine the total qty for all chemicals in current package
                strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, " & _
                         "Sum(Weight * InnerQty) As TotWeightInlbs " & _
                         "FROM ShipChemical WHERE PackageID = " & Package.PackageID & _
                         " AND ChemicalID <> " & Chemical.ChemicalID & _
                         " AND ShipChemical.UNNum <> 'NONHAZ' AND ShipChemical.ValidChemical <> 0" & _
                         " AND ShipChemical.Class <> '7'"

                ' The sum excludes this chemical by ChemicalID and skips NONHAZ, invalid and class
                ' 7 rows, matching the early exits above, so the current chemical is counted once,
                ' from its in-memory values rather than its stored row.
                If Sys.objCommonDB.OpenArraySet(strSQL, arrTotalPackageWgt) Then
                    If Not arrTotalPackageWgt.IsEmptySet() Then
                        dblWgtinLbs = dblWgtinLbs + arrTotalPackageWgt.DefField("TotalPackage").Value
                        dblInnerWgt = dblInnerWgt + arrTotalPackageWgt.DefField("TotWeightInlbs").Value
                    End If
                End If

                ' A total above 999999 is reset to 0.
                If dblWgtinLbs > 999999 Then
                    dblWgtinLbs = 0
                End If

                'Added dblInnerWgt because you can have multiple inner receptacles with an LTD package
                'so they should be compared against the dblInnerLTDLimit converted to lbs
                If dblInnerWgt > dblInnerLTDLimit * 2.205 Then
                    ' The limit is multiplied by 2.205 before the comparison. With the limit of 30
                    ' the threshold is 66.15, so an inner weight of 40 from this chemical plus 30
                    ' from the others fails. This failure leaves Qty unchanged.
                    r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of " & Utility.Round(dblInnerLTDLimit, 3) & " kg!") & Chemical.ChemicalTag & vbCr
                    blnReturn = False
                    'Added Check for limited Quantity P520 and Class 7 per DOT 49 CFR 172.101(c)(12)
                ElseIf Chemical.IMOInstruction = "P520" And (v_intInnerColumn = 1 Or v_intInnerColumn = 8 Or v_intInnerColumn = 9) And Left(Chemical.PackMethod, 3) <> "OP7" _
                                                And Chemical.PackMethod <> "OP8" Then
                    ' A P520 instruction in a glass-type column (1, 8 or 9) is rejected unless
                    ' PackMethod starts with OP7 or equals OP8. In that case the returned limit
                    ' becomes 0, Qty is cleared unless check-only, and message 82 is set.
                    r_dblLimitCheck = 0
                    If Not v_blnCheckOnly Then Chemical.Qty = 0
                    r_strError = GetErrorDesc(Sys, 82, "") & Chemical.ChemicalTag & vbCr
                    blnReturn = False
                Else
                End If
            End If
        End If

e_Exit:
        ' Every exit, including the early GoTo jumps, returns through here, with r_dblLimitCheck
        ' holding whatever limit was last set.
        Return blnReturn

    End Function


End Module
