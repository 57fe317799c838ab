' Runs the package-area buttons of the hazardous shipment control. These start the shipment and
' package wizards, edit overpacks in a table form, print 3D packaging instructions for an overpack
' and show regulation text; a helper rebuilds the hazard label slots stored on a package row. Most
' click handlers disable their button, or the whole control, while modal work runs, then enable it
' again. Where data may have changed, they reload the grids through LoadShipment and LoadPackages.
' The handlers share the Sys context for database access and system flags, m_intRegType for the
' regulation type, and the current rows of the flxPackage and flxChemical grids.
Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

#Region "Shipment Wizard Package"
    ''' <summary>
    ''' Adds a package to the shipment now loaded. It validates the add first, then runs the package
    ''' wizard and refills the header and package grid so the wizard's changes appear.
    ''' </summary>
    Private Sub cmdNewPackage_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewPackage.Click
        Dim strErrMsg As String = ""

        ' Disabling the whole control blocks a second click and other edits while validation and
        ' the modal wizard run. Both exit paths below set Enabled back to True.
        Me.Enabled = False

        ' The validation and wizard run only when the package grid already holds at least one row.
        ' With an empty grid the handler just enables the control again.
        If flxPackage.Rows.Count > 0 Then
            ' ValidShipmentAdd fills strErrMsg by reference. If validation fails with a blank or
            ' whitespace-only message, the handler stops without showing a box.
            If Not HazShipperCommonAll.ValidShipmentAdd(Sys, CInt(m_intRegType), Me.ShipmentID, True, strErrMsg, 0, False) Then
                If Len(Trim(strErrMsg)) > 0 Then
                    MsgBox(strErrMsg, MsgBoxStyle.Exclamation, "HazShipper")
                End If
                Me.Enabled = True
                Exit Sub
            End If

            ' Passing the current ShipmentID, with every other argument zeroed, blank or False,
            ' points the wizard at this shipment. Its return value is not used on this path.
            Call ShipmentWizard.StartPackageWizard(Sys, m_intRegType, Me.ShipmentID, 0, 0, 0, 0, "", 0, 0, False, False, False)
            ' Loading is True only while LoadShipment and then LoadPackages(0) refill the control.
            Me.Loading = True
            Call Me.LoadShipment()
            Call Me.LoadPackages(0)
            Me.Loading = False
        End If
        Me.Enabled = True
    End Sub

    Private Sub cmdNewPackage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewPackage.GotFocus
        ' Every GotFocus handler copies the button's tooltip into the status label. Update repaints
        ' it right away without handling other messages, so the click that gave the focus still arrives.
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdNewPackage)
        Me.lblDetailStatus.Update()
    End Sub
#End Region

#Region "Shipment Wizard Shipment"
    ''' <summary>
    ''' Starts the wizard for a new shipment, seeded with the chosen transport mode and customer,
    ''' and switches the control to the new shipment if one was made.
    ''' </summary>
    Private Sub cmdNewShipment_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewShipment.Click
        Me.Enabled = False
        Dim intMode As Integer
        Dim lngShipmentID As Long = -1

        ' intMode stays 0 when nothing is selected in cboModeID (ListIndex of -1). Otherwise it
        ' takes the ItemData stored with the selected entry.
        intMode = 0
        If cboModeID.ListIndex > -1 Then
            intMode = Me.cboModeID.ItemData(Me.cboModeID.ListIndex)
        End If
        ' Shipment ID 0 asks the wizard for a new shipment. The customer comes from lkpCustomer as
        ' a string, and the last flag is True only when VALVIDORShipment is set.
        lngShipmentID = ShipmentWizard.StartPackageWizard(Sys, Me.m_intRegType, 0, 0, 0, 0, intMode, CStr(Me.lkpCustomer.Value(False)), 0, 0, False, False, (Me.VALVIDORShipment = True))
        ' Only a positive returned ID switches the control to that shipment through ResetShipment.
        ' Zero or a negative value leaves the current shipment on screen.
        If lngShipmentID > 0 Then
            Call Me.ResetShipment(lngShipmentID)
        End If

        Me.Enabled = True
    End Sub

    Private Sub cmdNewShipment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewShipment.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdNewShipment)
        Me.lblDetailStatus.Update()
    End Sub
#End Region

#Region "OverPack"
    ''' <summary>
    ''' Opens the generic frmSW table form on this shipment's overpack records, then reloads the
    ''' package grid so any added or removed overpacks show.
    ''' </summary>
    Private Sub cmdOverPack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOverPack.Click
        Dim frm As frmSW
        Dim defFields As New TorviLin.DefFields

        ' The button is disabled and DoEvents lets it repaint before the form is built and shown
        ' modally.
        Me.cmdOverPack.Enabled = False
        System.Windows.Forms.Application.DoEvents()
        frm = New frmSW(Me.Sys)
        With frm
            ' These defaults seed any new row made in the form with the current shipment,
            ' regulation type and company.
            defFields.Add("SHIPMENTID", Me.ShipmentID, "")
            defFields.Add("REGTYPE", Me.m_intRegType, "")
            defFields.Add("COMPANYID", Me.Sys.objSecurity.CompanyID, "")
            .objNewDefaults = defFields
            ' The WhereClause limits the form to rows of this shipment. ShipmentID is concatenated
            ' as a bare number.
            .WhereClause = "ShipOverpack.ShipmentID = " & Me.ShipmentID
            .TableNumber = 57
            .ShowDialog()
        End With

        ' This reload runs after ShowDialog returns, so it sees whatever the form saved.
        Call Me.LoadPackages(0)
        Me.cmdOverPack.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdOverPack_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOverPack.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdOverPack)
        Me.lblDetailStatus.Update()
    End Sub
#End Region

#Region "Package Label with Revision"
    ''' <summary>
    ''' Prints a 3D packaging instruction report for the overpack picked in the package grid,
    ''' choosing the report by the kind of overpack.
    ''' </summary>
    Private Sub cmdOverPackBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOverpackBox.Click
        Me.cmdOverpackBox.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        ' A system with the g_bln49CFR flag set and a system type of "B" gets a message instead of
        ' the report.
        If Me.Sys.g_bln49CFR And Me.Sys.g_strSysType = "B" Then
            MsgBox("Not Available with your System!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        Else
            ' The test counts grid rows; the cell reads below take the first entry of
            ' SelectedRows.
            If Me.flxPackage.Rows.Count >= 1 Then
                ' Column 5 must hold the text "Yes" for the row to be treated as an overpack. Any
                ' other value skips printing without a message.
                If Me.flxPackage.SelectedRows(0).Cells(5).Value = "Yes" Then
                    ' Column 6 holds the overpack kind. "BOX", "DRUM" and "CYLINDER" each map to
                    ' their own report; any other value prints nothing.
                    Select Case Me.flxPackage.SelectedRows(0).Cells(6).Value
                        Case "BOX"
                            ' The three report calls differ only in the report name. Column 7
                            ' holds the overpack ID, used both in the PrintPaperWork filter and,
                            ' through NC, as a numeric argument.
                            VBP_Library.RunReport(Me.Sys, "3DBox", "Box Packaging Instructions", "Box Packaging Instructions", "", _
                                    "PrintPaperWork.OverPackID = " & Me.flxPackage.SelectedRows(0).Cells(7).Value, "", "N", "N", "OverPack", "Y", False, False, "", 0, 0, 0, _
                                    NC(Me.flxPackage.SelectedRows(0).Cells(7).Value), "", 1)
                        Case "DRUM"
                            VBP_Library.RunReport(Me.Sys, "3DDrum", "Box Packaging Instructions", "Box Packaging Instructions", "", _
                                    "PrintPaperWork.OverPackID = " & Me.flxPackage.SelectedRows(0).Cells(7).Value, "", "N", "N", "OverPack", "Y", False, False, "", 0, 0, 0, _
                                    NC(Me.flxPackage.SelectedRows(0).Cells(7).Value), "", 1)
                        Case "CYLINDER"
                            VBP_Library.RunReport(Me.Sys, "3DCylinder", "Box Packaging Instructions", "Box Packaging Instructions", "", _
                                    "PrintPaperWork.OverPackID = " & Me.flxPackage.SelectedRows(0).Cells(7).Value, "", "N", "N", "OverPack", "Y", False, False, "", 0, 0, 0, _
                                    NC(Me.flxPackage.SelectedRows(0).Cells(7).Value), "", 1)
                    End Select
                End If
            Else
                MsgBox("Please Select a Package for Viewing!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            End If
            Me.cmdOverpackBox.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the nine label slots of one package from the hazard labels of every chemical in it.
    ''' It then writes all slots back to ShipPackage in a single UPDATE, so any old label not found
    ''' again is cleared.
    ''' </summary>
    Private Sub ResetPackageLabels(ByVal PackageID As String, ByVal RegType As Integer)
        Dim strSQL As String
        Dim rsPull As CommonDBLayer.Arrayset = Nothing
        ' Each array has indexes 0 to 9. Every loop in this method runs from 1 to 9, so index 0 is
        ' never read or written.
        Dim intLabels(9) As Integer
        Dim strClasses(9) As String
        Dim strLabelType(9) As String
        Dim lngCount As Integer
        Dim aryTemp As CommonDBLayer.Arrayset = Nothing
        Dim aryClass As CommonDBLayer.Arrayset = Nothing

        ' Clearing slots 1 to 9 makes any slot left unfilled write out as label 0 with an empty
        ' class and label type.
        For lngCount = 1 To UBound(intLabels)
            intLabels(lngCount) = 0
            strClasses(lngCount) = ""
            strLabelType(lngCount) = ""
        Next lngCount

        ' PackageID is a string pasted straight into the SQL, so it must hold numeric text.
        strSQL = "SELECT ShipChemical.Plackard1, ShipChemical.Plackard2, ShipChemical.Plackard3, ShipChemical.Plackard4, ShipChemical.SubRisk, " & _
                 "ShipChemical.SubRiskRadio1, ShipChemical.SubRiskRadio2, ShipChemical.RemoveLabels, ShipChemical.Class, ShipChemical.RadioLabelType, ShipChemical.PkGroup, " & _
                 "ShipChemical.HazmatID " & _
                 "FROM ShipChemical " & _
                 "WHERE ShipChemical.PackageID = " & PackageID

        ' If this query fails or finds no chemicals, the loop is skipped and the UPDATE below
        ' still runs, writing zeros and blanks into every slot.
        If Me.Sys.objCommonDB.OpenArraySet(strSQL, rsPull) Then

            With rsPull
                If Not .IsEmptySet Then
                    ' Handles one chemical at a time. For each it looks up the four standard
                    ' labels of its hazmat entry for the given RegType, then adds labels to the
                    ' slots in a fixed order.
                    Do Until .EOF
                        'Pull the Labels
                        strSQL = "SELECT Label1, Label2, Label3, Label4 " & _
                                 "FROM Hazmat " & _
                                 "WHERE Hazmat.RegType = " & RegType & " AND " & _
                                 "HazmatID = " & rsPull.DefField("HazMatID").Value

                        ' Hazmat is read through objHazCommonDB, while ShipChemical and
                        ' ShipPackage go through objCommonDB. A chemical whose hazmat lookup fails
                        ' or is empty adds no labels at all, not even its sub-risk labels.
                        If Me.Sys.objHazCommonDB.OpenArraySet(strSQL, aryTemp) Then

                            If Not aryTemp.IsEmptySet Then

                                With aryTemp
                                    'first
                                    If rsPull.DefField("Plackard1").Value <> False And rsPull.DefField("RemoveLabels").Value = False Then
                                        ' Each label goes into the first slot that is empty or
                                        ' already holds it. For Label1 the radio label type must
                                        ' also match. Example: chemical A with Label1 3 and type
                                        ' "X" fills slot 1; chemical B with Label1 3 and type "Y"
                                        ' passes slot 1 and takes slot 2.
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Or (intLabels(lngCount) = .DefField("Label1").Value And strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value) Then
                                                intLabels(lngCount) = .DefField("Label1").Value
                                                strClasses(lngCount) = rsPull.DefField("Class").Value
                                                ' Class 6.1 with packing group III is stored as
                                                ' "6.1III", so the slot's class text sets it apart
                                                ' from other 6.1 entries.
                                                If rsPull.DefField("Class").Value = "6.1" And rsPull.DefField("PKGroup").Value = "III" Then
                                                    strClasses(lngCount) = rsPull.DefField("Class").Value & "III"
                                                End If
                                                strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'second 
                                    If rsPull.DefField("Plackard2").Value <> False And rsPull.DefField("RemoveLabels").Value = False Then
                                        ' Label2 to Label4 match on the label number alone. A
                                        ' match overwrites that slot's class and label type with
                                        ' the values of the current chemical.
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Or intLabels(lngCount) = .DefField("Label2").Value Then
                                                intLabels(lngCount) = .DefField("Label2").Value
                                                strClasses(lngCount) = rsPull.DefField("Class").Value
                                                If rsPull.DefField("Class").Value = "6.1" And rsPull.DefField("PKGroup").Value = "III" Then
                                                    strClasses(lngCount) = rsPull.DefField("Class").Value & "III"
                                                End If
                                                strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'third
                                    If rsPull.DefField("Plackard3").Value <> False And rsPull.DefField("RemoveLabels").Value = False Then
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Or intLabels(lngCount) = .DefField("Label3").Value Then
                                                intLabels(lngCount) = .DefField("Label3").Value
                                                strClasses(lngCount) = rsPull.DefField("Class").Value
                                                If rsPull.DefField("Class").Value = "6.1" And rsPull.DefField("PKGroup").Value = "III" Then
                                                    strClasses(lngCount) = rsPull.DefField("Class").Value & "III"
                                                End If
                                                strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'fourth
                                    If rsPull.DefField("Plackard4").Value <> False And rsPull.DefField("RemoveLabels").Value = False Then
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Or intLabels(lngCount) = .DefField("Label4").Value Then
                                                intLabels(lngCount) = .DefField("Label4").Value
                                                strClasses(lngCount) = rsPull.DefField("Class").Value
                                                If rsPull.DefField("Class").Value = "6.1" And rsPull.DefField("PKGroup").Value = "III" Then
                                                    strClasses(lngCount) = rsPull.DefField("Class").Value & "III"
                                                End If
                                                strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'fifth
                                    If NC(rsPull.DefField("SubRisk").Value) > 0 And rsPull.DefField("RemoveLabels").Value = False Then
                                        ' The SubRisk field is used directly as a label number.
                                        ' Unlike the four standard labels, it gets no "6.1III"
                                        ' class rule.
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Or intLabels(lngCount) = rsPull.DefField("SubRisk").Value Then
                                                intLabels(lngCount) = rsPull.DefField("SubRisk").Value
                                                strClasses(lngCount) = rsPull.DefField("Class").Value
                                                strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'sixth
                                    If rsPull.DefField("RemoveLabels").Value = False And rsPull.DefField("SubRiskRadio1").Value > 0 Then
                                        ' Radio sub-risks take only an empty slot and never merge
                                        ' with an existing one. Their label number and class come
                                        ' from Labels_Classes, keyed by the stored ClassID.
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Then
                                                'Pull the label data
                                                strSQL = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & rsPull.DefField("SubRiskRadio1").Value
                                                If Me.Sys.objHazCommonDB.OpenArraySet(strSQL, aryClass) Then
                                                    If Not aryClass.IsEmptySet Then
                                                        intLabels(lngCount) = aryClass.DefField("labelid").Value
                                                        strClasses(lngCount) = aryClass.DefField("Class").Value
                                                        strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                    End If
                                                End If
                                                ' The loop ends at the first empty slot even if the
                                                ' lookup fails, so that slot stays 0 and may be
                                                ' filled by a later label. If all nine slots are
                                                ' full, the label is dropped.
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If

                                    'seventh 
                                    If rsPull.DefField("RemoveLabels").Value = False And rsPull.DefField("SubRiskRadio2").Value > 0 Then
                                        ' Follows the same rule as SubRiskRadio1, run after it, so
                                        ' the second radio sub-risk takes the next empty slot.
                                        For lngCount = 1 To UBound(intLabels)
                                            If intLabels(lngCount) = 0 Then
                                                'Pull the label data
                                                strSQL = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & rsPull.DefField("SubRiskRadio2").Value
                                                If Me.Sys.objHazCommonDB.OpenArraySet(strSQL, aryClass) Then
                                                    If Not aryClass.IsEmptySet Then
                                                        intLabels(lngCount) = aryClass.DefField("labelid").Value
                                                        strClasses(lngCount) = aryClass.DefField("Class").Value
                                                        strLabelType(lngCount) = rsPull.DefField("RadioLabelType").Value
                                                    End If
                                                End If
                                                Exit For
                                            End If
                                        Next lngCount
                                    End If


                                End With
                            End If
                        End If

                        ' Moving to the next chemical lets later chemicals reuse or extend the
                        ' same slots.
                        .MoveNext()
                    Loop

                End If
            End With
        End If
        ' Builds one SET list over all nine slots, e.g. "Label1 = 3, Class1 = '3', RadioLabelType1
        ' = 'X', Label2 = 0, Class2 = '', ...".
        strSQL = "UPDATE ShipPackage SET "
        For lngCount = 1 To UBound(intLabels)
            strSQL = strSQL & "Label" & lngCount & " = " & intLabels(lngCount) & ", "
            ' Single quotes in the class and label type text are doubled so they stay inside the
            ' SQL string literals.
            strSQL = strSQL & "Class" & lngCount & " = '" & Replace(strClasses(lngCount), "'", "''") & "', "
            ' Only slots 1 to 5 have a RadioLabelType column; slots 6 to 9 write just a label and
            ' a class.
            If lngCount <= 5 Then
                strSQL = strSQL & "RadioLabelType" & lngCount & " = '" & Replace(strLabelType(lngCount), "'", "''") & "', "
            End If
        Next lngCount
        ' Left removes the trailing ", " from the last assignment before the WHERE clause is
        ' added.
        strSQL = Microsoft.VisualBasic.Left(strSQL, Len(strSQL) - 2) & " WHERE PackageID = " & PackageID
        Call Me.Sys.objCommonDB.ExecuteSQL(strSQL)

    End Sub

    Private Sub cmdOverPackBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOverpackBox.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdOverpackBox)
        Me.lblDetailStatus.Update()
    End Sub
#End Region

#Region "Overpacking Regulations"
    ''' <summary>
    ''' Shows the overpacking regulation text through HazShipment.ShowRegulation, with the button
    ''' disabled while the viewer is open.
    ''' </summary>
    Private Sub cmdOverpackRegs_Click(sender As System.Object, e As System.EventArgs) Handles cmdOverpackRegs.Click
        Dim rsTMP As CommonDBLayer.Arrayset = Nothing

        ' Uses the same system check as the packaging instruction report.
        If Me.Sys.g_bln49CFR And Me.Sys.g_strSysType = "B" Then
            MsgBox("Not Available with your System!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        Else
            Me.cmdOverpackRegs.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            ' The section reference is a fixed string, so this button always opens the same
            ' regulation.
            Call HazShipment.ShowRegulation(Me.Sys, "173.25", "")
            Me.cmdOverpackRegs.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    Private Sub cmdOverpackRegs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOverpackRegs.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdOverpackRegs)
        Me.lblDetailStatus.Update()
    End Sub
#End Region

#Region "Packaging"

    ''' <summary>
    ''' Shows one packaging reference for the chemical selected in flxChemical. The reference is
    ''' chosen by which shipping method is ticked on the chemical and which references its hazmat
    ''' entry holds.
    ''' </summary>
    Private Sub cmdPackaging_Click(sender As System.Object, e As System.EventArgs) Handles cmdPackaging.Click
        Dim strSQL As String
        Dim rs As CommonDBLayer.Arrayset = Nothing
        Dim rs2 As CommonDBLayer.Arrayset = Nothing

        Me.cmdPackaging.Enabled = False
        System.Windows.Forms.Application.DoEvents()
        With Me.flxChemical
            If .Rows.Count >= 1 Then
                ' Column 7 of the chemical grid holds the ChemicalID. RegType is read from the
                ' chemical row, not from m_intRegType.
                strSQL = "SELECT ShipChemical.HazmatID, ShipChemical.ShipExc, ShipChemical.ShipNonBulk, ShipChemical.ShipBulk, ShipChemical.RegType " & _
                        "FROM ShipChemical WHERE ShipChemical.ChemicalID = " & .SelectedRows(0).Cells(7).Value
                If Me.Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                    With rs
                        If Not rs.IsEmptySet Then
                            'do NonBulk First
                            strSQL = "SELECT Hazmat.Exceptions, Hazmat.BulkShip, Hazmat.NonBulk FROM Hazmat WHERE RegType = " & _
                                         rs.DefField("RegType").Value & " AND " & _
                                         "HazmatID = " & rs.DefField("HazMatID").Value & " AND " & _
                                         "(Hazmat.ExpirationDate > " & SQLDate(Sys.DBType, Now, Nothing) & " or Hazmat.ExpirationDate Is Null)"

                            ' The hazmat query keeps only entries that have no expiration date or
                            ' expire after the current time. SQLDate formats that time for the
                            ' database type in Sys.DBType.
                            If Me.Sys.objHazCommonDB.OpenArraySet(strSQL, rs2) Then
                                ' When the hazmat entry is missing or has expired, nothing is
                                ' shown and no message appears.
                                If Not rs2.IsEmptySet Then
                                    With rs2
                                        ' The order is non-bulk, then bulk, then exceptions. Each
                                        ' needs both the ship flag on the chemical and a reference
                                        ' that is not blank. Example: ShipNonBulk is set but
                                        ' NonBulk is blank, while ShipBulk is set with a BulkShip
                                        ' value, so the bulk reference is shown.
                                        If rs.DefField("ShipNonBulk").Value <> False And CBool(Len(Trim(CStr(.DefField("NonBulk").Value)))) Then
                                            Call HazShipment.ShowIATARegs(Me.Sys, .DefField("NonBulk").Value)
                                        ElseIf rs.DefField("ShipBulk").Value <> False And CBool(Len(Trim(CStr(.DefField("BulkShip").Value)))) Then
                                            Call HazShipment.ShowIATARegs(Me.Sys, .DefField("BulkShip").Value)
                                        ElseIf rs.DefField("ShipExc").Value <> False And CBool(Len(Trim(CStr(.DefField("Exceptions").Value)))) Then
                                            Call HazShipment.ShowIATARegs(Me.Sys, .DefField("Exceptions").Value)
                                        Else
                                            ' This message appears only when the hazmat entry was
                                            ' found but no ticked method has a reference.
                                            MsgBox("No Variations Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                        End If
                                    End With
                                End If
                            End If
                        End If
                    End With
                End If
            Else
                ' An empty chemical grid gets this prompt. The button is enabled again below on
                ' every path.
                MsgBox("Please Select a Material!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            End If
        End With
        Me.cmdPackaging.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdPackaging_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPackaging.GotFocus
        Me.lblDetailStatus.Text = Me.ToolTip1.GetToolTip(Me.cmdPackaging)
        Me.lblDetailStatus.Update()
    End Sub

#End Region

End Class
