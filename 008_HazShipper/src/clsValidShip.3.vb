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
    Private Function CheckCarrierRestrictions(ByRef r_strError As String) As Boolean
        Dim objModes As CommonDBLayer.Arrayset
        Dim strSQL As String

        ' Rules are tested in a fixed order and the first one that fails sets the message and
        ' returns. Later rules are not reported.
        CheckCarrierRestrictions = True
        strSQL = "SELECT * FROM Modes WHERE RegType = " & Shipment.RegType & " AND ModeId = " & Shipment.ModeID
        ' A failed query or an unknown RegType/ModeId pair leaves the result True, so the shipment
        ' passes unrestricted.
        If Sys.objCommonDB.OpenArraySet(strSQL, objModes) Then
            If Not objModes.IsEmptySet Then
                If Chemical.ClassDOT = "7" And objModes.DefField("NORADIOACTIVE").Value <> 0 Then
                    If Not Package.Excepted Or objModes.DefField("NORADIOACTIVEALLOWEXCEPTED").Value <> 0 Then
                        r_strError = Shipment.ModeDesc & " does not allow RadioActive Material."
                        CheckCarrierRestrictions = False
                        Exit Function
                    End If
                End If
                If Chemical.ShipExc Then
                    If objModes.DefField("NOLTDQTY").Value <> 0 Then
                        If Chemical.UNNum <> "ID8000" Or objModes.DefField("NOLTDQTYALLOWID8000").Value <> 0 Then
                            r_strError = Shipment.ModeDesc & " does not allow Limited Quantity."
                            CheckCarrierRestrictions = False
                            Exit Function
                        End If
                    End If
                End If
                ' Hazardous waste is only tested against NOHAZARDOUSWASTE. The excepted-quantity
                ' restriction applies only to non-waste chemicals.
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
    Private Function ValidKits(ByRef r_strError As String) As Boolean
        ValidKits = True
		
		' Type BC kits of these three UN numbers are rejected outright in modes 2 and 3 and for
		' limited quantity. The quantity checks further down never run for them in those cases.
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
            ' This validation overwrites Chemical.Weight for litre entries. For example, Qty 2
            ' with Multiplier 3 gives 2 * 2.205 * 3 = 13.23. Callers see the new weight even when
            ' the check fails.
            If Chemical.RegUnits = "L" Then Chemical.Weight = Chemical.Qty * 2.205 * Chemical.Multiplier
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
            ' The two failures below do not exit. The UN3269/UN3527 block that follows cannot
            ' match a UN3316 entry, so False is still what the caller gets.
            If (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) And Chemical.ShipExc Then
                If Chemical.RegUnits = "L" And Chemical.TotalHazmat > 30 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2L_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                ElseIf Chemical.RegUnits = "KG" And Chemical.TotalHazmat > 100 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2S_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                End If
            Else
                ' This limit of 250 is compared without regard to RegUnits.
                If Chemical.TotalHazmat > 250 Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_OVER_5_2_ONBOARD_MAXQTY, "") & Chemical.ChemicalTag & vbCr
                    ValidKits = False
                    Exit Function
                End If
            End If
        End If
        
        If Chemical.UNNum = "UN3269" Or Chemical.UNNum = "UN3527" Then
            If Chemical.ShipExc And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
                If Chemical.ActivatorType = "L" Then
                    ' A base weight over 1 fails in both branches. Only the activator limit
                    ' differs: 30 for liquid and 100 otherwise.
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
                ' RegType 2 identifies the inner packaging by InnerPackID, and other regulation
                ' types by InnerColumn.
                If Shipment.RegType = 2 Then
                    If Chemical.ActivatorType = "L" Then
                        ' VB gives And higher precedence than Or, so this reads as (IP1 with limit
                        ' 1) Or ((IP2 or IP3) with limit 5). The activator limit of 125 is the
                        ' same for every inner packaging. Adding brackets around the Or terms
                        ' would change the result.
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
                    If Chemical.ActivatorType = "L" Then
                        ' As above, And binds tighter than Or. Columns 1 and 9 share the base
                        ' limit of 1 and columns 2 and 3 share the limit of 5.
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
    Private Function ValidPowder() As Boolean
        Dim objChem As CommonDBLayer.Arrayset
        Dim dblVolume As Double
        Dim strSQL As String

        dblVolume = 0
        ValidPowder = True
        ' Without a load number there is nothing to total against, so the powder rule never fails.
        If Len(Trim(Shipment.LoadNum)) > 0 Then
            If Chemical.Exceptions = "173.170" Or Chemical.Exceptions = "173.171" Or Chemical.NonBulk = "173.170" Or Chemical.NonBulk = "173.171" Then
                ' The current chemical is excluded by ID so that a row already saved is not
                ' counted twice. Its volume is added separately below from the values being
                ' edited.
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
                dblVolume = dblVolume + (Package.OuterQty * Chemical.TotalVolume)
                ' The limit is inclusive. For example, 40 from the rest of the load plus 3
                ' packages * 2 = 46 fails, and exactly 45.4 passes.
                ValidPowder = (dblVolume <= 45.4)
            End If
        End If
    End Function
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

        ' Option Compare Text makes the InStr below and the string tests in this file
        ' case-insensitive. For example, "detonators" and "KG"/"kg" both match.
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
        If Sys.objHazCommonDB.OpenArraySet(strSQL, objExplosive) Then
            If Not objExplosive.IsEmptySet Then
                If objExplosive.DefField("PackMethod").Value = "US1" Then
                    intCntUS1 = Chemical.InnerQty 'Count number of explosives in this container
                    blnDetonator = True
                End If
            End If
        End If
		
        ' A package that is not yet saved has PackageID 0, and for it the whole count is skipped
        ' and the result stays True. The chemical's own InnerQty is already in one or both
        ' counters.
        If blnDetonator And (Package.PackageID > 0) Then
            'Count the number of detonators in this ship package/load, other than this chemical
            strSQL = "SELECT Sum(ShipChemical.InnerQty) As CountOfMaterial" _
                    & " FROM ShipChemical INNER JOIN Shipments" _
                    & " ON Shipments.ShipmentID = ShipChemical.ShipmentID" _
                    & " WHERE ShipChemical.ChemicalID <> " & Chemical.ChemicalID _
                    & " AND (ShipChemical.PackageID = " & Package.PackageID
            ' With a load number, the count spans the package or any shipment on the same load.
            ' Without one, it spans only this package.
            If Len(Trim(Shipment.LoadNum)) > 0 Then strSQL = strSQL & " OR Shipments.LoadNum = '" & Replace(Shipment.LoadNum, "'", "''") & "'"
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
    Public Function ValidRQ(ByRef r_strError As String) As Boolean
        ValidRQ = True

        ' Entries coming from FASTNOTOC skip the technical-name rule. Marine shipments and CFR NOS
        ' samples without a technical name are also excused. A ProperName of only spaces counts as
        ' missing.
        If Not Shipment.FromFASTNOTOC Then
			' 2019.11.26 ValidRQ allows "NOS" for the chemical without technical name for domestic shipping for ERG #143 or #147 samples.
			If Chemical.NOS And Chemical.UNNum <> "IMO" And Not Chemical.IsCFRNOSSampleANDNoTechName Then
                If Len(Trim(Chemical.ProperName)) = 0 And Not Chemical.ShipMarine Then
                    ValidRQ = False
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_TECH_NAME, "") & Chemical.ChemicalTag & vbCr
                End If
            End If
        End If
        ' This check runs even when the technical-name check above has already failed, and its
        ' message then replaces the earlier one.
        If Shipment.ModeNum = 8 And Chemical.RQ = "RQ" Then
            r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_RQ_CHEM_GND_FOR_AIR, "") & Chemical.ChemicalTag & vbCr
            ValidRQ = False
        End If
    End Function
    Public Function ValidOrganic(ByRef r_strError As String) As Boolean
        ValidOrganic = True
        If Chemical.IsOrganic Then
            ' An OrganicID of 0 means no organic peroxide entry has been chosen. Packing
            ' instructions are only checked once one exists.
            If Chemical.OrganicID = 0 Then
                r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_ORGANIC, "") & Chemical.ChemicalTag & vbCr
                ValidOrganic = False
            Else
                ' Only RegType 1 needs both packing IDs. A blank or space-only InnerPackID, or an
                ' OuterPackID of 0, counts as missing.
                If Shipment.RegType = 1 And (Len(Trim(Chemical.InnerPackID)) = 0 Or Chemical.OuterPackID = 0) Then
                    r_strError = HazShipperCommon.GetErrorDesc(Sys, GE_NO_PKG_INSTR, "") & Chemical.ChemicalTag & vbCr
                    ValidOrganic = False
                Else
                End If
            End If
        Else
        End If
    End Function

End Class
