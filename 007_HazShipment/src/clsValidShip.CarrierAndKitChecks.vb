' Checks one hazardous material entry against several sets of rules: carrier mode restrictions,
' kit quantity limits, load-wide powder volume, the ratio of detonators to explosives, technical
' name and reportable quantity, organic data and lithium data. It also fills the shipment, package
' and material from a staged import row. Every member works on the shared Shipment, Package and
' Chemical objects and on the Sys database connections, and most checks return a Boolean and write
' their message into r_strError by reference. ValidChemical2 chains the carrier, kit, powder and
' US1 checks in that order. Option Compare Text makes = and InStr string tests such as UNNum =
' "UN3316" and ActivatorType = "L" ignore case.
Option Compare Text

Imports Haz_Shipment.clsShipment
Imports Haz_Shipment.clsShipment.IMDGCodeNum
Imports Haz_Shipment.clsPackage
Imports Haz_Shipment.clsPackage.ERGIsolationEnum
Imports Haz_Shipment.clsChemical
Imports RenvoNia
Imports IxvaRio
Imports IxvaRio.clsLookup.StateCodeEnum
Imports HazChemClass
Imports CommonDBLayer.ErrorCodeEnum
Imports CommonSystem.EventCodeEnum
Imports TorviLin.ScreenType


'Rules for validating shipments from HazShipper
Partial Public Class clsValidShip
    ''' <summary>
    ''' Looks up the Modes row for the shipment's RegType and ModeID and treats each nonzero flag
    ''' column as a forbidden category. The result stays True when the query fails or returns no
    ''' row, so an unknown mode imposes no restriction. The first forbidden category found sets
    ''' r_strError and ends the function.
    ''' </summary>
    Private Function CheckCarrierRestrictions(ByRef r_strError As String) As Boolean
        Dim objModes As CommonDBLayer.Arrayset
        Dim strSQL As String

        CheckCarrierRestrictions = True
        ' RegType and ModeID are numeric and are concatenated into the SQL without quotes.
        strSQL = "SELECT * FROM Modes WHERE RegType = " & Shipment.RegType & " AND ModeId = " & Shipment.ModeID
        If Sys.objCommonDB.OpenArraySet(strSQL, objModes) Then
            If Not objModes.IsEmptySet Then
                ' ClassDOT is compared as the text "7". NORADIOACTIVE only gates the inner test.
                If Chemical.ClassDOT = "7" And objModes.DefField("NORADIOACTIVE").Value <> 0 Then
                    ' The rejection applies when the package is not excepted, or when
                    ' NORADIOACTIVEALLOWEXCEPTED is nonzero. The only combination that passes is
                    ' an excepted package with that second flag at zero.
                    If Not Package.Excepted Or objModes.DefField("NORADIOACTIVEALLOWEXCEPTED").Value <> 0 Then
                        r_strError = Shipment.ModeDesc & " does not allow RadioActive Material."
                        CheckCarrierRestrictions = False
                        Exit Function
                    End If
                End If
                If Chemical.ShipExc Then
                    If objModes.DefField("NOLTDQTY").Value <> 0 Then
                        ' Once NOLTDQTY is set, the rejection applies unless the UN number is
                        ' ID8000 and NOLTDQTYALLOWID8000 is zero.
                        If Chemical.UNNum <> "ID8000" Or objModes.DefField("NOLTDQTYALLOWID8000").Value <> 0 Then
                            r_strError = Shipment.ModeDesc & " does not allow Limited Quantity."
                            CheckCarrierRestrictions = False
                            Exit Function
                        End If
                    End If
                End If
                ' Waste and excepted quantity are checked in exclusive branches. A hazardous waste
                ' in an excepted package is tested only against NOHAZARDOUSWASTE and never against
                ' NOEXCEPTEDQTY.
                If Chemical.HazardousWaste Then
                    If objModes.DefField("NOHAZARDOUSWASTE").Value <> 0 Then
                        r_strError = Shipment.ModeDesc & " does not allow Hazardous Waste."
                        CheckCarrierRestrictions = False
                        Exit Function
                    End If
                Else
                    If Package.Excepted Then
                        If objModes.DefField("NOEXCEPTEDQTY").Value <> 0 Then
                            r_strError = Shipment.ModeDesc & " does not allow Excepted Quantity."
                            CheckCarrierRestrictions = False
                            Exit Function
                        End If
                    End If
                End If
            Else
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Applies per-inner-packaging and total quantity limits to kits with UN numbers UN3316, UN3269
    ''' and UN3527. Which limits apply depends on ModeNum, ShipExc, OrganicType, ActivatorType and
    ''' RegType. Any other UN number passes untouched. This function also writes Chemical.Weight, so
    ''' callers see that side effect only when the function is reached.
    ''' </summary>
    Private Function ValidKits(ByRef r_strError As String) As Boolean
        ValidKits = True
		
		' A BC organic type kit fails on modes 2 and 3 whatever its quantity. On any mode it also
		' fails when ShipExc is set.
		If Chemical.UNNum = "UN3316" Or Chemical.UNNum = "UN3269" Or Chemical.UNNum = "UN3527" Then
            If Chemical.OrganicType = clsChemical.OrganicTypeType.BC Then
                If Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_KITS_LTD_QTY_BC, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
                If Chemical.ShipExc Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_KITS_EXC_QTY_BC, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
            End If
        End If
        
        If Chemical.UNNum = "UN3316" Then
            ' Overwrites Chemical.Weight before any limit is tested. For example, Qty 2 with
            ' Multiplier 1 gives 2 * 2.205 * 1 = 4.41. This happens even when the function later
            ' returns False.
            If Chemical.RegUnits = "L" Then Chemical.Weight = Chemical.Qty * 2.205 * Chemical.Multiplier
            ' Modes 2 and 3 with ShipExc use the fixed activator limits of 30 for "L" and 100 for
            ' "S", whatever the organic type. Every other case falls to the organic-type table
            ' below.
            If Chemical.ShipExc And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3) Then
                If Chemical.ActivatorType = "L" And Chemical.ActivatorWeight > 30 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 30ml for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
                If Chemical.ActivatorType = "S" And Chemical.ActivatorWeight > 100 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2S_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 100g for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
            Else
                ' The organic-type table works by activator type and organic type: DEF liquid 125,
                ' BC liquid 25, DEF solid 250, BC solid 100. For example, an "S" activator with BC
                ' and weight 150 fails at the BC solid test, while the same weight with DEF
                ' passes. Activator types other than "L" or "S" meet no limit here.
                If Chemical.ActivatorType = "L" And Chemical.OrganicType = clsChemical.OrganicTypeType.DEF And Chemical.ActivatorWeight > 125 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_DEF_L_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 125ml for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
                If Chemical.ActivatorType = "L" And Chemical.OrganicType = clsChemical.OrganicTypeType.BC And Chemical.ActivatorWeight > 25 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_BC_L_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 25ml for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
                If Chemical.ActivatorType = "S" And Chemical.OrganicType = clsChemical.OrganicTypeType.DEF And Chemical.ActivatorWeight > 250 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_DEF_S_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 250g for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
                If Chemical.ActivatorType = "S" And Chemical.OrganicType = clsChemical.OrganicTypeType.BC And Chemical.ActivatorWeight > 100 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_BC_S_MAXQTY, "You are over the Maximum authorized Division 5.2 net quantity of 100g for each inner packaging") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
            End If
            ' This is the total-quantity test. On modes 2, 3 and 7 with ShipExc, "L" units over 30
            ' or "KG" units over 100 fail; other units pass. Every other case fails over 250
            ' whatever the units. For example, TotalHazmat 40 in "L" fails on mode 7 with ShipExc
            ' but passes on mode 1. These two failures skip Exit Function. The UN3269/UN3527 block
            ' below cannot match a UN3316 entry, so the function still ends with False.
            If (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) And Chemical.ShipExc Then
                If Chemical.RegUnits = "L" And Chemical.TotalHazmat > 30 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                ElseIf Chemical.RegUnits = "KG" And Chemical.TotalHazmat > 100 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2S_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                End If
            Else
                If Chemical.TotalHazmat > 250 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
            End If
        End If
        
        ' The UN3269 and UN3527 kits are limited by both base weight and activator weight.
        If Chemical.UNNum = "UN3269" Or Chemical.UNNum = "UN3527" Then
            ' With ShipExc on modes 2, 3 or 7, the base weight must not exceed 1. The activator
            ' limit is 30 for "L" and 100 for any other activator type, including a blank one.
            ' RegType 2 selects the ADR message code and every other RegType selects the IMDG
            ' code.
            If Chemical.ShipExc And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
                If Chemical.ActivatorType = "L" Then
                    If Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 30 Then
                        If Shipment.RegType = 2 Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_MAXQTY_ADR, "") & Chemical.ChemicalTag & vbCr
                        Else
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_MAXQTY_IMDG, "") & Chemical.ChemicalTag & vbCr
                        End If
                        ValidKits = False
                        Exit Function
                    End If
                Else
                    If Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 100 Then
                        If Shipment.RegType = 2 Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_MAXQTY_ADR, "") & Chemical.ChemicalTag & vbCr
                        Else
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_MAXQTY_IMDG, "") & Chemical.ChemicalTag & vbCr
                        End If
                        ValidKits = False
                        Exit Function
                    End If
                End If
            Else
                ' RegType 2 groups the rules by InnerPackID: IP1 allows base 1, while IP2 and IP3
                ' allow base 5. The activator limit is 125 for "L" and 500 otherwise. And binds
                ' tighter than Or, so each pack group is paired only with its own limits. For
                ' example, IP2 with base 3 and an "L" activator of 100 passes, while IP1 with base
                ' 3 fails. Pack IDs outside IP1 to IP3 meet no limit.
                If Shipment.RegType = 2 Then
                    If Chemical.ActivatorType = "L" Then
                        If Chemical.InnerPackID = "IP1" And (Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 125) Or _
                                (Chemical.InnerPackID = "IP2" Or Chemical.InnerPackID = "IP3") And (Chemical.BaseWeight > 5 Or Chemical.ActivatorWeight > 125) Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_L_ADR_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                            ValidKits = False
                            Exit Function
                        End If
                    Else
                        If Chemical.InnerPackID = "IP1" And (Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 500) Or _
                                (Chemical.InnerPackID = "IP2" Or Chemical.InnerPackID = "IP3") And (Chemical.BaseWeight > 5 Or Chemical.ActivatorWeight > 500) Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_L_ADR_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                            ValidKits = False
                            Exit Function
                        End If
                    End If
                Else
                    ' Other regulation types group the rules by InnerColumn instead: columns 1 and
                    ' 9 allow base 1, while columns 2 and 3 allow base 5. The activator limits are
                    ' the same as above. Any other column passes.
                    If Chemical.ActivatorType = "L" Then
                        If (Chemical.InnerColumn = 1 Or Chemical.InnerColumn = 9) And (Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 125) Or _
                                (Chemical.InnerColumn = 2 Or Chemical.InnerColumn = 3) And (Chemical.BaseWeight > 5 Or Chemical.ActivatorWeight > 125) Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_L_ADR_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                            ValidKits = False
                            Exit Function
                        End If
                    Else
                        If (Chemical.InnerColumn = 1 Or Chemical.InnerColumn = 9) And (Chemical.BaseWeight > 1 Or Chemical.ActivatorWeight > 500) Or _
                                (Chemical.InnerColumn = 2 Or Chemical.InnerColumn = 3) And (Chemical.BaseWeight > 5 Or Chemical.ActivatorWeight > 500) Then
                            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_FI_L_ADR_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                            ValidKits = False
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Limits the combined powder volume of the whole load, taking in the entries that use the
    ''' 173.170 or 173.171 codes in either Exceptions or NonBulk. The check runs only when LoadNum
    ''' is non-blank and this material uses one of those codes; otherwise it returns True. The
    ''' result is False only when the total exceeds 45.4.
    ''' </summary>
    Private Function ValidPowder() As Boolean
        Dim objChem As CommonDBLayer.Arrayset
        Dim dblVolume As Double
        Dim strSQL As String

        dblVolume = 0
        ValidPowder = True
        If Len(Trim(Shipment.LoadNum)) > 0 Then
            If Chemical.Exceptions = "173.170" Or Chemical.Exceptions = "173.171" Or Chemical.NonBulk = "173.170" Or Chemical.NonBulk = "173.171" Then
                ' Sums OuterQty * TotalVolume over the other stored entries in the same load with
                ' those codes. This ChemicalID is left out so that the in-memory values are not
                ' counted twice.
                strSQL = "SELECT Sum(ShipPackage.OuterQty * ShipChemical.TotalVolume) As TotVolume" _
                        & " FROM (ShipChemical INNER JOIN ShipPackage" _
                        & " ON ShipPackage.PackageID = ShipChemical.PackageID)" _
                        & " INNER JOIN Shipments" _
                        & " ON Shipments.ShipmentID = ShipChemical.ShipmentID" _
                        & " WHERE ShipChemical.ChemicalID <> " & Chemical.ChemicalID _
                        & " AND (ShipChemical.Exceptions = '173.170' OR ShipChemical.Exceptions = '173.171'" _
                        & " OR ShipChemical.NonBulk = '173.170' OR ShipChemical.NonBulk = '173.171')" _
                        & " AND Shipments.LoadNum = '" & Replace(Shipment.LoadNum, "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(strSQL, objChem) Then
                    If Not objChem.IsEmptySet Then dblVolume = objChem.DefField("TotVolume").Value
                End If
                ' Adds this entry's own volume. If the query fails or is empty, only this entry
                ' counts. For example, others totalling 40 plus 2 outer packages * 3 gives 46,
                ' which fails against 45.4.
                dblVolume = dblVolume + (Package.OuterQty * Chemical.TotalVolume)
                ValidPowder = (dblVolume <= 45.4)
            End If
        End If
    End Function
    ''' <summary>
    ''' Compares the number of detonators with the number of US1-packed explosives across this
    ''' package, and across the load when one is given. It returns False only when at least one US1
    ''' item exists and the detonators outnumber twice the US1 items. Either kind of item in this
    ''' entry turns the aggregate check on.
    ''' </summary>
    Private Function ValidUS1() As Boolean
        Dim objChem As CommonDBLayer.Arrayset
        Dim objExplosive As CommonDBLayer.Arrayset
        Dim objChem1 As CommonDBLayer.Arrayset
        Dim blnDetonator As Boolean
        Dim intCntDetonators As Long
        Dim intCntUS1 As Long
        Dim strSQL As String

        objChem1 = Nothing
        objExplosive = Nothing
        ValidUS1 = True

        blnDetonator = False
        intCntDetonators = 0
        intCntUS1 = 0

        'Does this chemical have detonators
        If InStr(Chemical.Material, "Detonators") > 0 Then
            intCntDetonators = Chemical.InnerQty 'Count number of detonators in this container
            blnDetonator = True
        End If

        'Does this chemical have a PackMethod of US1
        strSQL = "SELECT Explosive.PackMethod FROM Explosive WHERE Explosive.UNNum = '" & Replace(Chemical.UNNum, "'", "''") & "'"
        ' The PackMethod lookup uses objHazCommonDB, while the aggregate queries below use
        ' objCommonDB.
        If Sys.objHazCommonDB.OpenArraySet(strSQL, objExplosive) Then
            If Not objExplosive.IsEmptySet Then
                If objExplosive.DefField("PackMethod").Value = "US1" Then
                    intCntUS1 = Chemical.InnerQty 'Count number of explosives in this container
                    blnDetonator = True
                End If
            End If
        End If
		
        ' Entries without a saved package (PackageID 0 or less) skip the aggregate check and stay
        ' valid.
        If blnDetonator And (Package.PackageID > 0) Then
            'Count the number of detonators in this ship package/load, other than this chemical
            strSQL = "SELECT Sum(ShipChemical.InnerQty) As CountOfMaterial" _
                    & " FROM ShipChemical INNER JOIN Shipments" _
                    & " ON Shipments.ShipmentID = ShipChemical.ShipmentID" _
                    & " WHERE ShipChemical.ChemicalID <> " & Chemical.ChemicalID _
                    & " AND (ShipChemical.PackageID = " & Package.PackageID
            ' With a load number, the OR widens the scope from this package to every entry sharing
            ' the load.
            If Len(Trim(Shipment.LoadNum)) > 0 Then strSQL = strSQL & " OR Shipments.LoadNum = '" & Replace(Shipment.LoadNum, "'", "''") & "'"
            ' Sys.DBWildChar supplies the database's wildcard, so the LIKE matches "Detonators"
            ' anywhere in Material.
            strSQL = strSQL & ") AND ShipChemical.Material Like '" _
                & Sys.DBWildChar & "Detonators" & Sys.DBWildChar & "'"
            If Sys.objCommonDB.OpenArraySet(strSQL, objChem) Then
                If Not objChem.IsEmptySet() Then intCntDetonators = (intCntDetonators + objChem.DefField("CountOfMaterial").Value)
            End If

            'Count the number of Explosives with PackMethod 'US1' in this ship package/load, other than this chemical
            strSQL = "SELECT Sum(ShipChemical.InnerQty) As CountOfMaterial" _
                    & " FROM (ShipChemical INNER JOIN Shipments" _
                    & " ON Shipments.ShipmentID = ShipChemical.ShipmentID)" _
                    & " INNER JOIN Explosive ON Explosive.UNNum = ShipChemical.UNNum" _
                    & " WHERE ShipChemical.ChemicalID <> " & Chemical.ChemicalID _
                    & " AND (ShipChemical.PackageID = " & Package.PackageID
            If Len(Trim(Shipment.LoadNum)) > 0 Then strSQL = strSQL & " OR Shipments.LoadNum = '" & Replace(Shipment.LoadNum, "'", "''") & "'"
            strSQL = strSQL & ") AND Explosive.PackMethod = 'US1'"
            If Sys.objCommonDB.OpenArraySet(strSQL, objChem1) Then
                If Not objChem1.IsEmptySet() Then intCntUS1 = (intCntUS1 + objChem1.DefField("CountOfMaterial").Value)
            End If

            'If PackMethod 'US1' occurs items in lot of more than 100 only 50% of the
            'number of detonators may go in a separate package or load.
            If (intCntUS1 > 0) And (intCntUS1 * 2) < intCntDetonators Then ValidUS1 = False
        End If
    End Function
    ''' <summary>
    ''' Runs two independent checks, and a later failure overwrites the earlier message. A generic
    ''' (NOS) entry without a technical name fails. Mode 8 with an RQ entry fails.
    ''' </summary>
    Public Function ValidRQ(ByRef r_strError As String) As Boolean
        ValidRQ = True

        ' Shipments flagged FromFASTNOTOC skip the technical name test entirely.
        If Not Shipment.FromFASTNOTOC Then
			' 2019.11.26 ValidRQ allows "NOS" for the chemical without technical name for domestic shipping for ERG #143 or #147 samples.
			If Chemical.NOS And Chemical.UNNum <> "IMO" And Not Chemical.IsCFRNOSSampleANDNoTechName Then
                ' Marine shipments are exempt from needing ProperName, as are the UN number "IMO"
                ' and the CFR NOS samples without a technical name.
                If Len(Trim(Chemical.ProperName)) = 0 And Not Chemical.ShipMarine Then
                    ValidRQ = False
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_TECH_NAME, "") & Chemical.ChemicalTag & vbCr
                End If
            End If
        End If
        If Shipment.ModeNum = 8 And Chemical.RQ = "RQ" Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_RQ_CHEM_GND_FOR_AIR, "") & Chemical.ChemicalTag & vbCr
            ValidRQ = False
        End If
    End Function
    ''' <summary>
    ''' An organic material must have a nonzero OrganicID. Under RegType 1 it must also have both an
    ''' inner pack ID and a nonzero outer pack ID. Non-organic entries pass.
    ''' </summary>
    Public Function ValidOrganic(ByRef r_strError As String) As Boolean
        ValidOrganic = True
        If Chemical.IsOrganic Then
            If Chemical.OrganicID = 0 Then
                r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_ORGANIC, "") & Chemical.ChemicalTag & vbCr
                ValidOrganic = False
            Else
                If Shipment.RegType = 1 And (Len(Trim(Chemical.InnerPackID)) = 0 Or Chemical.OuterPackID = 0) Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_PKG_INSTR, "") & Chemical.ChemicalTag & vbCr
                    ValidOrganic = False
                Else
                End If
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' The material's carrier, kit, powder and detonator rules: the first that fails sets
    ''' r_strError.
    ''' </summary>
    Public Function ValidChemical2(ByRef r_strError As String) As Boolean
        ' AndAlso runs ValidKits only after the carrier check passes, so r_strError holds the
        ' message of whichever check failed first. The kit check's Weight rewrite happens only in
        ' that case.
        ValidChemical2 = CheckCarrierRestrictions(r_strError) AndAlso ValidKits(r_strError)
        ' ElseIf evaluates ValidUS1, and its database queries, only when the powder check has
        ' passed.
        If ValidChemical2 And Not ValidPowder() Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_POWDER_LOAD, "") & Chemical.ChemicalTag & vbCr
            ValidChemical2 = False
        ElseIf ValidChemical2 And Not ValidUS1() Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_DETONATORS, "") & Chemical.ChemicalTag & vbCr
            ValidChemical2 = False
        End If
    End Function

    ''' <summary>A lithium battery needs its cell or battery count and content; damaged ones may not fly.</summary>
    Public Function ValidLithiumBatteries(ByRef r_strError As String) As Boolean
        ValidLithiumBatteries = True
        ' Non-lithium entries pass immediately. The checks then run in order and only the first
        ' failure is reported.
        If Not Chemical.IsLithiumBattery Then Exit Function
        ' Fails only when both counts are zero or negative; one positive count is enough.
        If Chemical.LithiumCells <= 0 And Chemical.LithiumBatteries <= 0 Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_LITHIUM_COUNT, "") & Chemical.ChemicalTag & vbCr
            ValidLithiumBatteries = False
        ElseIf Chemical.LithiumContentCell <= 0 And Chemical.LithiumContentBattery <= 0 And Not Chemical.LithiumWaste Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_LITHIUM_CONTENT, "") & Chemical.ChemicalTag & vbCr
            ValidLithiumBatteries = False
        ElseIf Chemical.LithiumDamaged And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_LITHIUM_DAMAGED_AIR, "") & Chemical.ChemicalTag & vbCr
            ValidLithiumBatteries = False
        End If
    End Function

    ''' <summary>The package must be filled in and hold no more than its inner limits.</summary>
    Public Function ValidPackage(ByRef r_strError As String) As Boolean
        ' CheckInnerWeight runs only when PackageFilled succeeds, so r_strError holds at most one
        ' of their messages.
        ValidPackage = PackageFilled(r_strError)
        If ValidPackage Then ValidPackage = CheckInnerWeight(r_strError)
    End Function

    ''' <summary>
    ''' True when the staged import line names a template of its regulation type; r_lngTemplateID
    ''' is then that template's ShipmentID, else 0.
    ''' </summary>
    Public Function IsImportTemplate(ByVal v_lngLineNumber As Long, ByRef r_lngTemplateID As Long) As Boolean
        ' The placeholders are bound in order to the line number and the current CompanyID. A
        ' match needs the same TemplateName and RegType, a nonzero Template flag and a non-blank
        ' TemplateName.
        Dim rs As CommonDBLayer.Arrayset = Nothing

        r_lngTemplateID = 0
        If Sys.objCommonDB.OpenArraySet("SELECT Shipments.ShipmentID FROM HazShipper_Import INNER JOIN Shipments ON Shipments.TemplateName = HazShipper_Import.TemplateName " &
                                        "AND Shipments.RegType = HazShipper_Import.RegType WHERE HazShipper_Import.LineNumber = ? AND Shipments.Template <> 0 " &
                                        "AND Shipments.CompanyID = ? AND HazShipper_Import.TemplateName <> ''", rs, v_lngLineNumber, Sys.objSecurity.CompanyID) AndAlso Not rs.IsEmptySet Then
            r_lngTemplateID = rs.DefField("ShipmentID").Value(-1)
        End If
        ' A failed or empty query leaves the ID at 0, so the result is False.
        Return r_lngTemplateID > 0
    End Function

    ''' <summary>
    ''' Fills the shipment, package and material from the staged import line, which becomes the
    ''' shipment's ImportNum. Values the line leaves blank keep what the objects hold (a template's).
    ''' </summary>
    Public Sub SetImportNum(ByVal v_lngLineNumber As Long, ByVal v_blnExternal As Boolean)
        ' A missing row exits before anything is changed, so Importing and ImportNum stay unset.
        Dim rs As CommonDBLayer.Arrayset = Nothing

        If Not Sys.objCommonDB.OpenArraySet("SELECT * FROM HazShipper_Import WHERE LineNumber = ?", rs, v_lngLineNumber) OrElse rs.IsEmptySet Then Exit Sub
        With Shipment
            .Importing = True
            .ImportNum = v_lngLineNumber
            ' Numeric columns overwrite a value only when greater than 0, and text columns only
            ' when non-empty. Blank import values therefore keep what the objects already hold.
            If NC(rs("RegType").Value(-1)) > 0 Then .RegType = NC(rs("RegType").Value(-1))
            If NC(rs("ModeID").Value(-1)) > 0 Then .ModeID = NC(rs("ModeID").Value(-1))
            If Len(CC(rs("CustomerID").Value(-1))) > 0 Then .CustomerID = CC(rs("CustomerID").Value(-1))
            If Len(CC(rs("UserField").Value(-1))) > 0 Then .UserField = CC(rs("UserField").Value(-1))
            If Len(CC(rs("AirWayBill").Value(-1))) > 0 Then .WayBill = CC(rs("AirWayBill").Value(-1))
            If Len(CC(rs("AirportArr").Value(-1))) > 0 Then .AirportArr = CC(rs("AirportArr").Value(-1))
            If Len(CC(rs("ReferenceNum").Value(-1))) > 0 Then .ReferenceNum = CC(rs("ReferenceNum").Value(-1))
            If Len(CC(rs("Handling").Value(-1))) > 0 Then .Handling = CC(rs("Handling").Value(-1))
            If Len(CC(rs("LoadNum").Value(-1))) > 0 Then .LoadNum = CC(rs("LoadNum").Value(-1))
            If Len(CC(rs("Auth").Value(-1))) > 0 Then .Auth = CC(rs("Auth").Value(-1))
            ' PrinterName is always copied, even when empty.
            .PrinterName = CC(rs("PrinterName").Value(-1))
            ' The shipment-level values are assigned before LoadShipment runs. The package and
            ' material are filled after it returns.
            .LoadShipment()
        End With
        With Package
            If NC(rs("OuterQty").Value(-1)) > 0 Then .OuterQty = NC(rs("OuterQty").Value(-1))
            If NC(rs("OuterPackID").Value(-1)) > 0 Then .OuterPackID = NC(rs("OuterPackID").Value(-1))
            If NC(rs("Weight").Value(-1)) > 0 Then .Weight = NC(rs("Weight").Value(-1))
            If Len(CC(rs("WeightType").Value(-1))) > 0 Then .WeightType = CC(rs("WeightType").Value(-1))
            ' In a single-line If, the statements after the colon are also conditional, so
            ' OverPacked is set only together with OverPackedID.
            If NC(rs("OverPackedID").Value(-1)) > 0 Then .OverPacked = True : .OverPackedID = NC(rs("OverPackedID").Value(-1))
            ' These flags are combined with Or, so an import can set them but never clear them.
            .Excepted = .Excepted Or NC(rs("Excepted").Value(-1)) <> 0
            .Ship17313 = .Ship17313 Or NC(rs("Ship17313").Value(-1)) <> 0
        End With
        With Chemical
            If NC(rs("HazmatID").Value(-1)) > 0 Then .HazmatID = NC(rs("HazmatID").Value(-1))
            ' The three ship-type flags are replaced as a group only when at least one is nonzero.
            ' For example, an import with ShipExc 0, ShipNonBulk 1 and ShipBulk 0 clears ShipExc
            ' and sets ShipNonBulk; all zeros leave all three as they were.
            If NC(rs("ShipExc").Value(-1)) + NC(rs("ShipNonBulk").Value(-1)) + NC(rs("ShipBulk").Value(-1)) <> 0 Then
                .ShipExc = NC(rs("ShipExc").Value(-1)) <> 0
                .ShipNonBulk = NC(rs("ShipNonBulk").Value(-1)) <> 0
                .ShipBulk = NC(rs("ShipBulk").Value(-1)) <> 0
            End If
            If NC(rs("InnerQty").Value(-1)) > 0 Then .InnerQty = NC(rs("InnerQty").Value(-1))
            If NC(rs("Qty").Value(-1)) > 0 Then .Qty = NC(rs("Qty").Value(-1))
            If Len(CC(rs("InnerPackID").Value(-1))) > 0 Then .InnerPackID = CC(rs("InnerPackID").Value(-1))
            If Len(CC(rs("UnitsAbbr").Value(-1))) > 0 Then .UnitsAbbr = CC(rs("UnitsAbbr").Value(-1))
            If Len(CC(rs("TechnicalName").Value(-1))) > 0 Then .ProperName = CC(rs("TechnicalName").Value(-1))
            If NC(rs("ChemicalWeight").Value(-1)) > 0 Then .Weight = NC(rs("ChemicalWeight").Value(-1))
            If Len(CC(rs("ExplosiveID").Value(-1))) > 0 Then .ExplosiveID = CC(rs("ExplosiveID").Value(-1))
            ' FlashPoint uses <> 0, so negative values are taken while a zero is ignored.
            If NC(rs("FlashPoint").Value(-1)) <> 0 Then .FlashPoint = NC(rs("FlashPoint").Value(-1))
            If Len(CC(rs("PkGroup").Value(-1))) > 0 Then .PKGroup = CC(rs("PkGroup").Value(-1))
            If Len(CC(rs("IMOInstruction").Value(-1))) > 0 Then .IMOInstruction = CC(rs("IMOInstruction").Value(-1))
            If Len(CC(rs("Concentration").Value(-1))) > 0 Then .Concentration = CC(rs("Concentration").Value(-1))
            .AddSolution = .AddSolution Or NC(rs("AddSolution").Value(-1)) <> 0
            .AddMixture = .AddMixture Or NC(rs("AddMixture").Value(-1)) <> 0
            .ShipMarine = .ShipMarine Or NC(rs("ShipMarine").Value(-1)) <> 0
            ' IsLithiumBattery is tested after HazmatID has been applied. When it is true, every
            ' lithium field is overwritten, including with zeros, and ValidLithiumBatteries then
            ' checks these values.
            If .IsLithiumBattery Then
                .LithiumType = NC(rs("LithiumType").Value(-1)) : .LithiumPosition = NC(rs("LithiumPosition").Value(-1))
                .LithiumCells = NC(rs("LithiumCells").Value(-1)) : .LithiumBatteries = NC(rs("LithiumBatteries").Value(-1))
                .LithiumPrototype = NC(rs("LithiumPrototype").Value(-1)) <> 0 : .LithiumDamaged = NC(rs("LithiumDamaged").Value(-1)) <> 0
                .LithiumContentCell = NC(rs("LithiumContentCell").Value(-1)) : .LithiumContentBattery = NC(rs("LithiumContentBattery").Value(-1))
                .LithiumWaste = NC(rs("LithiumWaste").Value(-1)) <> 0
            End If
            ' NetWeightType is copied only together with a positive NetWeight.
            If NC(rs("NetWeight").Value(-1)) > 0 Then .NetWeight = NC(rs("NetWeight").Value(-1)) : .NetWeightType = CC(rs("NetWeightType").Value(-1))
            ' A non-blank ActivatorType brings the activator weight, base weight and organic type
            ' along as a set, even when they are zero. ValidKits reads all four.
            If Len(CC(rs("ActivatorType").Value(-1))) > 0 Then
                .ActivatorType = CC(rs("ActivatorType").Value(-1)) : .ActivatorWeight = NC(rs("ActivatorWeight").Value(-1))
                .BaseWeight = NC(rs("BaseWeight").Value(-1)) : .OrganicType = NC(rs("OrganicType").Value(-1))
            End If
            If NC(rs("TotalHazmat").Value(-1)) > 0 Then .TotalHazmat = NC(rs("TotalHazmat").Value(-1))
        End With
    End Sub

End Class
