' Checks one chemical's quantity in a package against the packing limits in the CFRRegs and
' CFRRegsDetail tables, and returns False with a message in r_strError when a rule is broken. It
' first finds the CFRRegs row for the chemical's packing ID and UN number, falling back to UNID
' 'ALL'. It then finds the detail row for the package's outer type, falling back to PackType
' 'ALL'. Detail values may override the row's per-material limits in memory before one limit is
' picked, by inner material column or, with no inner packaging, by packing group. A passing
' chemical with inner packaging is then weighed together with the rest of its package.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CommonSystem.Utility
Partial Public Module HazShipperCommonAll
    ''' <summary>
    ''' Starts as True and is set False only by a failed rule. r_strError is overwritten, not
    ''' appended, so a caller checking many chemicals must collect each message itself. With
    ''' v_blnCheckOnly False, an over-limit chemical also has its Qty reset to 0. v_intInnerColumn
    ''' picks the inner material limit and is used only when v_strInnerPackID is not "NONE".
    ''' </summary>
    Public Function CheckQuantityCFR(ByVal Sys As CommonSystem.clsSystem, ByVal Shipment As clsShipment, ByVal Package As clsPackage, ByVal Chemical As clsChemical, ByVal v_strInnerPackID As String, ByRef r_strError As String, ByVal v_intInnerColumn As Integer, Optional ByRef r_dblLimitCheck As Double = 0#, Optional ByVal v_blnCheckOnly As Boolean = False) As Boolean

        Dim rstCFRRegs As CommonDBLayer.Arrayset = Nothing
        Dim rstCFRRegsDetail As CommonDBLayer.Arrayset = Nothing
        Dim rstInnerCFRRegsDetail As CommonDBLayer.Arrayset = Nothing
        Dim rstOuterCFRRegsDetail As CommonDBLayer.Arrayset
        Dim dblQty As Double
        ' Reset to 0 before any limit is picked. Every path that ends earlier leaves by Exit
        ' Function, so this starting value never reaches the running minimum at the end.
        Dim dblLimit As Double = 9999
        Dim dblTotPack As Double
        Dim dblPackQty As Double
        Dim dblWeight As Double
        Dim strPackID As String
        Dim strUNNum As String
        Dim strSQL As String

        rstOuterCFRRegsDetail = Nothing

        ' Class 7, lithium battery and NONHAZ chemicals leave here with True and no limit check,
        ' and r_dblLimitCheck is left untouched.
        CheckQuantityCFR = True
        Select Case Chemical.ClassDOT
            Case "7"
                Exit Function
        End Select

        If Chemical.IsLithiumBattery Then
            Exit Function
        End If

        If Chemical.UNNum = "NONHAZ" Then
            Exit Function
        Else
            ' The shipping flags are tested in order, so NonBulk wins over the bulk and exception
            ' flags. If none of them is set, AirCargo stays as the packing ID.
            strPackID = Chemical.AirCargo
            If Chemical.ShipNonBulk Then
                strPackID = Chemical.NonBulk
            ElseIf Chemical.ShipBulk Then
                strPackID = Chemical.AirCargo
            ElseIf Chemical.ShipExc Then
                strPackID = Chemical.Exceptions
            End If
            ' Single quotes are doubled because the packing ID and UN number are pasted straight
            ' into the SQL text.
            strPackID = Replace(strPackID, "'", "''")

            strUNNum = Replace(Chemical.UNNum, "'", "''")
            strSQL = "SELECT * FROM CFRRegs WHERE PackID = '" & strPackID & "' AND UNID = '" & strUNNum & "'"
            ' Shipment modes 2, 3 and 7 first look for rows flagged byAir. If none exist, the
            ' query text drops the byAir filter so any row for the pair can match. All other modes
            ' ask only for rows with byAir = 0.
            If Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7 Then
                strSQL = strSQL & " AND byAir <> 0"
                Sys.objHazCommonDB.OpenArraySet(strSQL, rstCFRRegs)
                If rstCFRRegs.IsEmptySet Then
                    strSQL = "SELECT * FROM CFRRegs WHERE PackID = '" & strPackID & "' AND UNID = '" & strUNNum & "'"
                End If
            Else
                strSQL = strSQL & " AND byAir = 0"
            End If

            ' The chosen query is run again here, so for the air modes the last result set is the
            ' one kept. When nothing matches the real UN number, the same search is repeated with
            ' UNID 'ALL' as a generic entry. If that also finds nothing, the function returns True
            ' with no limit applied.
            If Sys.objHazCommonDB.OpenArraySet(strSQL, rstCFRRegs) Then
                If rstCFRRegs.IsEmptySet Then
                    strUNNum = "ALL"
                    strSQL = "SELECT * FROM CFRRegs WHERE PackID = '" & strPackID & "' AND UNID = '" & strUNNum & "'"
                    If Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7 Then
                        strSQL = strSQL & " AND byAir <> 0"
                        Sys.objHazCommonDB.OpenArraySet(strSQL, rstCFRRegs)
                        If rstCFRRegs.IsEmptySet Then
                            strSQL = "SELECT * FROM CFRRegs WHERE PackID = '" & strPackID & "' AND UNID = '" & strUNNum & "'"
                        End If
                    Else
                        strSQL = strSQL & " AND byAir = 0"
                    End If
                    If Sys.objHazCommonDB.OpenArraySet(strSQL, rstCFRRegs) Then
                        If rstCFRRegs.IsEmptySet Then Exit Function
                    End If
                End If
            End If

            ' The detail row must belong to the found CFRRegs row and the package's outer type. It
            ' must also match single (S) or combination (C) packing, chosen from
            ' Chemical.SinglePack; rows marked B match either.
            strSQL = "SELECT * FROM CFRRegsDetail WHERE " & _
            "CFRRegsID = " & rstCFRRegs.DefField("CFRRegsID").Value(-1) & " AND PackType = '" & Replace(Package.OuterType, "'", "''") & "' AND " & _
            "(TypeOfPacking = '" & VB.IIf(Chemical.SinglePack = True, "S", "C") & "' " & _
            "OR TypeOfPacking = 'B')"
            ' If no detail row exists for the exact outer type, a row with PackType 'ALL' is tried
            ' instead. The result may still be empty, and later steps test for that.
            If Sys.objHazCommonDB.OpenArraySet(strSQL, rstInnerCFRRegsDetail) Then
                If rstInnerCFRRegsDetail.IsEmptySet Then
                    strSQL = "SELECT * FROM CFRRegsDetail WHERE " & _
                    "CFRRegsID = " & rstCFRRegs.DefField("CFRRegsID").Value(-1) & " AND PackType = 'ALL' AND " & _
                    "(TypeOfPacking = '" & VB.IIf(Chemical.SinglePack = True, "S", "C") & "' " & _
                    "OR TypeOfPacking = 'B')"
                    Sys.objHazCommonDB.OpenArraySet(strSQL, rstInnerCFRRegsDetail)
                End If
            End If

            If Not rstInnerCFRRegsDetail.IsEmptySet Then
                ' When the detail row sets OverRideInnerLimit, its per-material limits replace
                ' those of the CFRRegs row. Only the in-memory result set is changed, so the limit
                ' chosen below comes from the detail row.
                If rstInnerCFRRegsDetail.DefField("OverRideInnerLimit").Value(-1) <> False Then
                    rstCFRRegs.DefField("GlassLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("GlassLimit").Value(-1)
                    rstCFRRegs.DefField("GlassAmpLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("GlassAmpLimit").Value(-1)
                    rstCFRRegs.DefField("PlasticsLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("PlasticsLimit").Value(-1)
                    rstCFRRegs.DefField("MetalLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("MetalLimit").Value(-1)
                    rstCFRRegs.DefField("PaperLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("PaperLimit").Value(-1)
                    rstCFRRegs.DefField("FiberLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("FiberLimit").Value(-1)
                    rstCFRRegs.DefField("TextileLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("TextileLimit").Value(-1)
                    rstCFRRegs.DefField("RubberLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("RubberLimit").Value(-1)
                    rstCFRRegs.DefField("WoodLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("WoodLimit").Value(-1)
                End If
                ' NoInnerLimit is always taken from the detail row whenever one was found, whether
                ' or not the material limits were overridden.
                rstCFRRegs.DefField("NoInnerLimit").Value(-1) = rstInnerCFRRegsDetail.DefField("NoInnerLimit").Value(-1)
            End If

            'Make sure that if we have the DOT Exception of no packing, that we don't have any limits.
            If Package.DOTESPEC = True Then
                ' Forcing NoInnerLimit to 1 sends the inner-packaging branch to the flat 400 or
                ' 450 limit instead of a per-material limit.
                rstCFRRegs.DefField("NoInnerLimit").Value(-1) = 1
            End If

            dblLimit = 0

            If v_strInnerPackID <> "NONE" Then
                If rstCFRRegs.IsEmptySet = False Then
                    ' With a per-material limit, the inner column selects the field: 1 or 8 glass,
                    ' 2 plastics, 3 metal, 4 paper, 5 fiber, 6 textile, 7 rubber, 9 glass ampoule.
                    ' Any other column leaves the limit at 0, so any positive quantity fails.
                    If rstCFRRegs.DefField("NoInnerLimit").Value(-1) = 0 Then
                        Select Case v_intInnerColumn
                            Case 1, 8
                                dblLimit = rstCFRRegs.DefField("GlassLimit").Value(-1)
                            Case 2
                                dblLimit = rstCFRRegs.DefField("PlasticsLimit").Value(-1)
                            Case 3
                                dblLimit = rstCFRRegs.DefField("MetalLimit").Value(-1)
                            Case 4
                                dblLimit = rstCFRRegs.DefField("PaperLimit").Value(-1)
                            Case 5
                                dblLimit = rstCFRRegs.DefField("FiberLimit").Value(-1)
                            Case 6
                                dblLimit = rstCFRRegs.DefField("TextileLimit").Value(-1)
                            Case 7
                                dblLimit = rstCFRRegs.DefField("RubberLimit").Value(-1)
                            Case 9
                                dblLimit = rstCFRRegs.DefField("GlassAmpLimit").Value(-1)
                        End Select
                    Else
                        ' Without per-material limits, the cap is 400 when the regulated units are
                        ' KG (compared without case) and 450 otherwise.
                        If UCase(Chemical.RegUnits) = "KG" Then
                            dblLimit = 400
                        Else
                            dblLimit = 450
                        End If
                    End If
                End If

                ' With inner packaging, only one receptacle is measured, so InnerQty is left out
                ' of the quantity.
                dblQty = Chemical.Qty * Chemical.Multiplier
            Else
                ' Without inner packaging, the limit comes from the detail row's packing group. If
                ' the group is not allowed (PGx is 0), the limit is 0. If the row has outer
                ' limits, the limit is PGxOuterLimits. Otherwise it is 400 or 450 for IMO
                ' instructions starting with P, and 1000000 for the rest. If no detail row was
                ' found, the limit stays 0.
                If rstInnerCFRRegsDetail.IsEmptySet = False Then
                    Select Case Chemical.PKGroup
                        Case "I"
                            If rstInnerCFRRegsDetail.DefField("PGI").Value(-1) = 0 Then
                                dblLimit = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblLimit = rstInnerCFRRegsDetail.DefField("PGIOuterLimits").Value(-1)
                            Else
                                If UCase(VB.Left(Chemical.IMOInstruction, 1)) = "P" Then
                                    ' This KG test is case-sensitive, unlike the inner-packaging
                                    ' branch above, so "kg" gets 450 here.
                                    If Chemical.RegUnits = "KG" Then
                                        dblLimit = 400
                                    Else
                                        dblLimit = 450
                                    End If
                                Else
                                    dblLimit = 1000000
                                End If
                            End If
                        Case "II"
                            If rstInnerCFRRegsDetail.DefField("PGII").Value(-1) = 0 Then
                                dblLimit = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblLimit = rstInnerCFRRegsDetail.DefField("PGIIOuterLimits").Value(-1)
                            Else
                                If UCase(VB.Left(Chemical.IMOInstruction, 1)) = "P" Then
                                    If Chemical.RegUnits = "KG" Then
                                        dblLimit = 400
                                    Else
                                        dblLimit = 450
                                    End If
                                Else
                                    dblLimit = 1000000
                                End If
                            End If
                        Case Else
                            If rstInnerCFRRegsDetail.DefField("PGIII").Value(-1) = 0 Then
                                dblLimit = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblLimit = rstInnerCFRRegsDetail.DefField("PGIIIOuterLimits").Value(-1)
                            Else
                                If UCase(VB.Left(Chemical.IMOInstruction, 1)) = "P" Then
                                    If Chemical.RegUnits = "KG" Then
                                        dblLimit = 400
                                    Else
                                        dblLimit = 450
                                    End If
                                Else
                                    dblLimit = 1000000
                                End If
                            End If
                    End Select
                End If

                ' Without inner packaging, the whole contents are measured, so InnerQty multiplies
                ' in.
                dblQty = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
            End If

            ' Every group beginning with "I" (I, II, III) reads the matching PG flag, for example
            ' PGII for "II". A group whose flag is False is rejected before any quantity test. Its
            ' message comes from error 76 with the chemical tag appended.
            If Left(Chemical.PKGroup, 1) = "I" AndAlso rstInnerCFRRegsDetail.IsEmptySet = False AndAlso rstInnerCFRRegsDetail.Fields("PG" & Trim(Chemical.PKGroup)).Value = False Then
                CheckQuantityCFR = False
                r_strError = GetErrorDesc(Sys, 76, "Packing Group " & Chemical.PKGroup & " is prohibited with this type of Packaging!") & Chemical.ChemicalTag & vbCr
            ElseIf dblQty > dblLimit Then
                CheckQuantityCFR = False
                r_strError = GetErrorDesc(Sys, 53, "Inner Receptacle volume is greater than the allowed amount of  " & CStr(dblLimit) & " " & Chemical.RegUnits & "!") & Chemical.ChemicalTag & vbCr
                If Not v_blnCheckOnly Then
                    Chemical.Qty = 0
                End If
            ElseIf v_strInnerPackID <> "NONE" Then
                If rstInnerCFRRegsDetail.IsEmptySet = False Then
                    Select Case Chemical.PKGroup
                        Case "I"
                            If rstInnerCFRRegsDetail.DefField("PGI").Value(-1) = 0 Then
                                dblTotPack = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblTotPack = rstInnerCFRRegsDetail.DefField("PGIOuterLimits").Value(-1)
                            Else
                                dblTotPack = 100000
                            End If
                        Case "II"
                            If rstInnerCFRRegsDetail.DefField("PGII").Value(-1) = 0 Then
                                dblTotPack = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblTotPack = rstInnerCFRRegsDetail.DefField("PGIIOuterLimits").Value(-1)
                            Else
                                dblTotPack = 100000
                            End If
                        Case "III"
                            If rstInnerCFRRegsDetail.DefField("PGIII").Value(-1) = 0 Then
                                dblTotPack = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblTotPack = rstInnerCFRRegsDetail.DefField("PGIIIOuterLimits").Value(-1)
                            Else
                                dblTotPack = 100000
                            End If
                        ' Packing groups other than I, II and III fall back to the PGI fields for
                        ' the package limit. When the row has no outer limit, 100000 is used as
                        ' the package total.
                        Case Else
                            If rstInnerCFRRegsDetail.DefField("PGI").Value(-1) = 0 Then
                                dblTotPack = 0
                            ElseIf rstInnerCFRRegsDetail.DefField("NoOuterLimit").Value(-1) = 0 Then
                                dblTotPack = rstInnerCFRRegsDetail.DefField("PGIOuterLimits").Value(-1)
                            Else
                                dblTotPack = 100000
                            End If
                    End Select
                End If
                If rstInnerCFRRegsDetail.IsEmptySet = False Then
                    ' The weight and quantity of this chemical are added to sums over the other
                    ' chemicals in the same package. The sums exclude NONHAZ, invalid and class 7
                    ' rows, the same kinds this function skips.
                    dblWeight = Chemical.Weight * Chemical.InnerQty
                    dblPackQty = Chemical.Qty * Chemical.InnerQty * Chemical.Multiplier
                    ' This sum reads ShipChemical through objCommonDB, not the objHazCommonDB
                    ' connection used for the CFR tables.
                    strSQL = "SELECT Sum(Qty * InnerQty * Multiplier) As TotalPackage, Sum(Weight * InnerQty) As TotWeightInlbs FROM ShipChemical WHERE PackageID = " & Package.PackageID & " AND ChemicalID <> " & Chemical.ChemicalID & " AND ShipChemical.UNNum <> 'NONHAZ' AND ShipChemical.ValidChemical <> 0 AND ShipChemical.Class <> '7'"
                    If Sys.objCommonDB.OpenArraySet(strSQL, rstCFRRegsDetail) Then
                        If rstCFRRegsDetail.IsEmptySet = False Then
                            dblPackQty = dblPackQty + rstCFRRegsDetail.DefField("TotalPackage").Value(-1)
                            dblWeight = dblWeight + rstCFRRegsDetail.DefField("TotWeightInlbs").Value(-1)
                        End If
                    End If

                    If dblPackQty > 999999 Then
                        dblPackQty = 0
                    End If
                    ' The summed weight is in pounds while dblTotPack is in kilograms, so the
                    ' limit is scaled by 2.205. Example: a 30 kg limit allows 66.15 lb, so a
                    ' combined 70 lb fails with error 42.
                    If dblWeight > dblTotPack * 2.205 Then
                        r_strError = GetErrorDesc(Sys, 42, "Your Shipment is Over the Package Weight Limit of " & Utility.Round(dblTotPack, 3) & " kg!") & Chemical.ChemicalTag & vbCr
                        CheckQuantityCFR = False
                    Else
                        'CFR Regs Checking.
                    End If
                Else
                    'CFR Regs Checking.
                End If
            End If
        End If

        ' r_dblLimitCheck keeps the smallest limit seen over repeated calls. A caller must seed it
        ' above any real limit, because the default of 0 is lowered only by a negative limit.
        If dblLimit < r_dblLimitCheck Then
            r_dblLimitCheck = dblLimit
        End If

    End Function

End Module
