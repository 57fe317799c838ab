' Handles the button and grid events of the hazardous-shipment control: printing labels and
' shipping papers, viewing regulations, special provisions and reminders, saving the shipment as a
' template, and opening a chemical in the package wizard. Each handler reads the current selection
' from two grids. Column 7 of the selected flxChemical row supplies the chemical ID, and column 3
' of the selected flxPackage row supplies the package ID. These IDs, together with ShipmentID and
' m_intRegType, are passed to queries or to HazShipment and ShipmentWizard routines. Regulation
' lookups run in sequence: the ShipChemical row from Sys.objCommonDB gives RegType and HazmatID,
' which key the Hazmat row in Sys.objHazCommonDB.
Imports CommonDBLayer

Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Prints a label report for the selected chemical. The company's LaserLabel setting picks the
    ''' report, and a battery label is offered first for one UN number.
    ''' </summary>
    Private Sub cmdPrintLabel_Click(sender As Object, e As EventArgs) Handles cmdPrintLabel.Click
        Dim objRS As Arrayset, strSQL As String
        objRS = Nothing

        ' Disabling before DoEvents lets the greyed button paint, so clicks that arrive while the
        ' report runs are not raised as Click on this button.
        cmdPrintLabel.Enabled = False
        Application.DoEvents()

        ' Reads the current company's row; only its LaserLabel field is used below.
        strSQL = "SELECT * FROM Company  WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        ' If the query fails or returns no row, the button is re-enabled and nothing prints.
        If Not (Sys.objCommonDB.OpenArraySet(strSQL, objRS)) OrElse objRS.IsEmptySet() Then
            cmdPrintLabel.Enabled = True
            Exit Sub
        End If

        With flxChemical
            ' The guard covers only an empty grid; the row actually used is SelectedRows(0).
            If .Rows.Count < 1 Then
                MsgBox("Please Select a Material!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Else
                ' Cells(0) of the selected row is compared to the literal "UN2800". Answering No
                ' to the prompt falls through to the normal label choice below.
                If flxChemical.SelectedRows(0).Cells(0).Value = "UN2800" Then
                    If MsgBox("Print a NONSPILLABLE BATTERY Label?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.Yes Then
                        ' The report filter and the ID argument both come from column 7 of the
                        ' selected row.
                        Call VBP_Library.RunReport(Sys, "LaserLabelBattery", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)

                        ' This path returns early, so it re-enables the button itself.
                        cmdPrintLabel.Enabled = True
                        Application.DoEvents()
                        Exit Sub

                    End If
                End If

                ' Maps the company's label setting to a report name. For example, 3 runs
                ' "LaserLabel3X5" and 4 runs "LaserLabel5X3". A value outside 0 to 4 matches no
                ' case, so nothing prints and the button is just re-enabled.
                Select Case objRS.DefField("LaserLabel").Value(-1)
                    Case 0 'Paper
                        Call VBP_Library.RunReport(Sys, "LaserLabel", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)
                    Case 1 'Label
                        Call VBP_Library.RunReport(Sys, "LaserLabelUPS", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)
                    Case 2 '4X2
                        Call VBP_Library.RunReport(Sys, "LaserLabel2X4", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)
                    Case 3 '5X3
                        Call VBP_Library.RunReport(Sys, "LaserLabel3X5", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)
                    Case 4 '3X5
                        Call VBP_Library.RunReport(Sys, "LaserLabel5X3", "Laser Label", "Laser Label", "", "PrintPaperWork.ChemicalID = " & .SelectedRows(0).Cells(7).Value, "", "N", "N", "", "", False, False, "", 0, 0, NC(.SelectedRows(0).Cells(7).Value), 0, "", 1)

                End Select

            End If

        End With

        cmdPrintLabel.Enabled = True
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Mirrors the button's tooltip into the status label. Update repaints the label at once
    ''' instead of waiting for the message loop; the other GotFocus handlers follow the same
    ''' pattern.
    ''' </summary>
    Private Sub cmdPrintLabel_GotFocus(sender As Object, e As EventArgs) Handles cmdPrintLabel.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdPrintLabel)
        lblDetailStatus.Update()

    End Sub
    ''' <summary>
    ''' Opens the shipping-papers routine for the current shipment, the selected package (column 3)
    ''' and the selected chemical (column 7).
    ''' </summary>
    Private Sub cmdPrintShippingPapers_Click(sender As Object, e As EventArgs) Handles cmdPrintShippingPapers.Click
        Dim lngNewID As Long

        cmdPrintShippingPapers.Enabled = False
        Application.DoEvents()

        If HazShipment.ShowShippingPapers(Sys, ShipmentID, NC(flxPackage.SelectedRows(0).Cells(3).Value), NC(flxChemical.SelectedRows(0).Cells(7).Value), lngNewID, False, Me.ParentForm) Then
            ' Only a True result with a positive lngNewID switches the control to that new
            ' shipment; otherwise the current shipment stays loaded.
            If lngNewID > 0 Then
                Call ResetShipment(lngNewID)
            End If
        End If

        cmdPrintShippingPapers.Enabled = True
        ' LoadButtons runs on every path and reads ShipmentID after any ResetShipment.
        Call LoadButtons(ShipmentID)
        Application.DoEvents()

    End Sub

    Private Sub cmdPrintShippingPapers_GotFocus(sender As Object, e As EventArgs) Handles cmdPrintShippingPapers.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdPrintShippingPapers)
        lblDetailStatus.Update()

    End Sub
    ''' <summary>
    ''' Shows the regulation text that applies to the selected chemical. Any failed or empty query
    ''' ends silently.
    ''' </summary>
    Private Sub cmdRegulations_Click(sender As Object, e As EventArgs) Handles cmdRegulations.Click
        Dim objRS As Arrayset, objRS1 As Arrayset, strSQL As String
        objRS = Nothing
        objRS1 = Nothing

        ' This check runs before the button is disabled, so the early exit leaves the button
        ' enabled.
        If Sys.g_bln49CFR And Sys.g_strSysType = "B" Then
            MsgBox("Not Available with your System!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Exit Sub
        End If

        cmdRegulations.Enabled = False
        Application.DoEvents()

        With flxChemical
            If .Rows.Count < 1 Then
                MsgBox("Please Select a Chemical!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Else
                ' Fetches the shipping-mode flags plus the RegType and HazmatID needed to find the
                ' Hazmat row.
                strSQL = "SELECT ShipChemical.HazmatID, ShipChemical.ShipNonBulk, ShipChemical.ShipExc, ShipChemical.ShipBulk, ShipChemical.AirCargo, ShipChemical.RegType FROM ShipChemical WHERE ShipChemical.ChemicalID = " & .SelectedRows(0).Cells(7).Value
                If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
                    If Not objRS.IsEmptySet Then
                        ' Keys on both RegType and HazmatID, and queries the second connection,
                        ' objHazCommonDB.
                        strSQL = "SELECT Hazmat.Special, Hazmat.Exceptions, Hazmat.NonBulk, Hazmat.BulkShip FROM Hazmat WHERE RegType = " & objRS.DefField("RegType").Value(-1) & " AND HazmatID = " & objRS.DefField("HazMatID").Value(-1)
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, objRS1) Then
                            If Not objRS1.IsEmptySet Then
                                ' Under CFR the text shown depends on the ShipChemical flags,
                                ' tested in the order ShipExc, ShipNonBulk, ShipBulk. The first
                                ' flag set wins; when none is set, nothing is shown.
                                If m_intRegType = RegTypeType.CFR Then
                                    If objRS.DefField("ShipExc").Value(-1) <> False Then
                                        ' A column counts as empty when it is blank after trimming
                                        ' or reads "NONE" in any letter case. For example, " none
                                        ' " gives the message rather than the viewer.
                                        If UCase(Trim(objRS1.DefField("Exceptions").Value(-1))) = "NONE" Or Len(Trim(objRS1.DefField("Exceptions").Value(-1))) = 0 Then
                                            MsgBox("No Exceptions Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                        Else
                                            ' Every branch passes the Special column as the second
                                            ' argument.
                                            Call HazShipment.ShowRegulation(Sys, objRS1.DefField("Exceptions").Value(-1), objRS1.DefField("Special").Value(-1))
                                        End If
                                    ElseIf objRS.DefField("ShipNonBulk").Value(-1) <> False Then
                                        ' The non-bulk and bulk branches reuse the same "No
                                        ' Exceptions Exist!" message.
                                        If UCase(Trim(objRS1.DefField("NonBulk").Value(-1))) = "NONE" Or Len(Trim(objRS1.DefField("NonBulk").Value(-1))) = 0 Then
                                            MsgBox("No Exceptions Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                        Else
                                            Call HazShipment.ShowRegulation(Sys, objRS1.DefField("NonBulk").Value(-1), objRS1.DefField("Special").Value(-1))
                                        End If
                                    ElseIf objRS.DefField("ShipBulk").Value(-1) <> False Then
                                        If UCase(Trim(objRS1.DefField("BulkShip").Value(-1))) = "NONE" Or Len(Trim(objRS1.DefField("BulkShip").Value(-1))) = 0 Then
                                            MsgBox("No Exceptions Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                        Else
                                            Call HazShipment.ShowRegulation(Sys, objRS1.DefField("BulkShip").Value(-1), objRS1.DefField("Special").Value(-1))
                                        End If
                                    End If
                                Else
                                    ' For regulation types other than CFR, only the Special column
                                    ' is checked, and it is passed as both arguments.
                                    If UCase(Trim(objRS1.DefField("Special").Value(-1))) = "NONE" Or Len(Trim(objRS1.DefField("Special").Value(-1))) = 0 Then
                                        MsgBox("No Regulations Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                                    Else
                                        Call HazShipment.ShowRegulation(Sys, objRS1.DefField("Special").Value(-1), objRS1.DefField("Special").Value(-1))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With

        ' Reached on every path after the system check, including failed or empty queries.
        cmdRegulations.Enabled = True
        Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Shows the reminder form for the selected chemical in display-only mode.
    ''' </summary>
    Private Sub cmdReminder_Click(sender As Object, e As EventArgs) Handles cmdReminder.Click
        Dim frmTemp As frmShipWizReminder

        cmdReminder.Enabled = False
        Application.DoEvents()

        If flxChemical.Rows.Count < 1 Then
            MsgBox("Please Select a Chemical for Viewing!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        Else
            ' Each ID is assigned before its Load call. Shipment, package and chemical are loaded
            ' in that order.
            Dim objValidShip As clsValidShip
            objValidShip = New clsValidShip
            objValidShip.Sys = Sys
            objValidShip.Shipment.ShipmentID = ShipmentID
            objValidShip.Shipment.LoadShipment()
            objValidShip.Package.PackageID = NC(flxPackage.SelectedRows(0).Cells(3).Value)
            objValidShip.Package.LoadPackage()
            objValidShip.Chemical.ChemicalID = NC(flxChemical.SelectedRows(0).Cells(7).Value)
            objValidShip.Chemical.LoadChemical()

            ' The form receives fields copied from the loaded objects plus the whole clsValidShip
            ' object.
            frmTemp = New frmShipWizReminder
            frmTemp.UNNum = objValidShip.Chemical.UNNum
            frmTemp.Material = objValidShip.Chemical.Material
            frmTemp.ClassDOT = objValidShip.Chemical.ClassDOT
            frmTemp.PKGroup = objValidShip.Chemical.PKGroup
            frmTemp.ModeDesc = objValidShip.Shipment.ModeDesc
            frmTemp.CustomerID = objValidShip.Shipment.CustomerID
            frmTemp.ValidShip = objValidShip
            ' ShowScreenOnly is set before ShowDialog, which blocks until the form closes.
            frmTemp.ShowScreenOnly = True
            frmTemp.ShowDialog()

            frmTemp = Nothing

        End If

        cmdReminder.Enabled = True
        Application.DoEvents()

    End Sub

    Private Sub cmdReminder_GotFocus(sender As Object, e As EventArgs) Handles cmdReminder.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdReminder)
        lblDetailStatus.Update()

    End Sub
    ''' <summary>
    ''' Saves the current shipment as a named template. It loops back to the name dialog until a
    ''' save succeeds or the name is left blank.
    ''' </summary>
    Private Sub cmdSaveTemplate_Click(sender As Object, e As EventArgs) Handles cmdSaveTemplate.Click
        Dim objRS As Arrayset, strSQL As String
        Dim frmTemplete As frmTemplate
        Dim strTemplateName As String, strNotes As String
        objRS = Nothing

        ' Each pass disables the button again while the modal name dialog is open.
        Do
            cmdSaveTemplate.Enabled = False
            Application.DoEvents()

            frmTemplete = New frmTemplate
            frmTemplete.ShowDialog()

            ' The values are read before Dispose releases the form.
            strTemplateName = frmTemplete.TemplateName
            strNotes = frmTemplete.TemplateNotes
            frmTemplete.Dispose()

            cmdSaveTemplate.Enabled = True
            Application.DoEvents()

            ' A blank or all-space name ends the handler with no message. This is the only exit
            ' besides a successful save.
            If Len(Trim(strTemplateName)) = 0 Then Exit Sub

            ' The name is cut to 30 characters before trimming, so leading spaces count toward the
            ' limit. For example, two spaces followed by 30 letters become 28 letters.
            strTemplateName = Trim(Strings.Left(strTemplateName, 30))
            ' A True result leaves the loop. False is handled as a name clash and leads to the
            ' overwrite prompt.
            If SaveTemplate(Sys, m_intRegType, strTemplateName, ShipmentID, strNotes, lkpCustomer.Value(False)) Then Exit Do
            ' DefaultButton2 makes No the default. Answering No returns to the name dialog.
            If MsgBox("OVERWRITE EXISTING TEMPLATE?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Haz-Shipper") = MsgBoxResult.Yes Then
                ' Finds the existing template by regulation type, name and company. Template <> 0
                ' restricts the search to template shipments.
                strSQL = "SELECT ShipmentID FROM Shipments WHERE Template <> 0 AND RegType = " & m_intRegType & " AND TemplateName = '" & ApConv(strTemplateName) & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
                    If Not objRS.IsEmptySet Then
                        ' Deletes the old template's Shipments row and its rows in four child
                        ' tables, all keyed by the same ShipmentID, before saving again.
                        strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & objRS.DefField("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & objRS.DefField("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & objRS.DefField("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & objRS.DefField("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & objRS.DefField("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)

                        ' If the retry still fails, Continue Do shows the name dialog again. The
                        ' loop also repeats when the lookup fails or finds no row.
                        If Not SaveTemplate(Sys, m_intRegType, strTemplateName, ShipmentID, strNotes, lkpCustomer.Value(False)) Then Continue Do
                        Exit Do
                    End If
                End If
            End If

        Loop

        ' Reached only after a successful save. The refresh lets lkpTemplateName pick up the new
        ' name.
        MsgBox("Template (" & strTemplateName & ") Added!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        lkpTemplateName.Refresh()

    End Sub

    Private Sub cmdSaveTemplate_GotFocus(sender As Object, e As EventArgs) Handles cmdSaveTemplate.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdSaveTemplate)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Shows the special provisions of the selected material, using a viewer chosen by the
    ''' control's regulation type.
    ''' </summary>
    Private Sub cmdSProvisions_Click(sender As Object, e As EventArgs) Handles cmdSProvisions.Click
        Dim objRS As Arrayset, objRS1 As Arrayset, strSQL As String
        objRS = Nothing
        objRS1 = Nothing

        cmdSProvisions.Enabled = False
        Application.DoEvents()

        With flxChemical
            If .Rows.Count < 1 Then
                MsgBox("Please Select a Material!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Else
                ' IMOInstruction is fetched only for the IMO and TDG viewers below.
                strSQL = "SELECT Shipchemical.HazmatID, ShipChemical.IMOInstruction, ShipChemical.RegType FROM ShipChemical WHERE ShipChemical.ChemicalID = " & .SelectedRows(0).Cells(7).Value
                If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
                    If Not objRS.IsEmptySet Then
                        strSQL = "SELECT Hazmat.Special FROM Hazmat WHERE RegType = " & objRS.DefField("RegType").Value(-1) & " AND HazmatID = " & objRS.DefField("HazMatID").Value(-1)
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, objRS1) Then
                            If Not objRS1.IsEmptySet Then
                                ' Unlike the regulations check, the "NONE" comparison here is not
                                ' trimmed, and And evaluates both sides.
                                If Len(Trim(objRS1.DefField("Special").Value(-1))) > 0 And UCase(objRS1.DefField("Special").Value(-1)) <> "NONE" Then
                                    ' Only CFR, IATA, IMO and TDG are handled; any other
                                    ' m_intRegType shows nothing.
                                    If m_intRegType = RegTypeType.CFR Then
                                        ' CFR passes the fixed section string "172.102" along with
                                        ' the provision codes.
                                        Call HazShipment.ShowRegulation(Sys, "172.102", objRS1.DefField("Special").Value(-1))
                                    ElseIf m_intRegType = RegTypeType.IATA Then
                                        ' The IATA viewer also receives the shipment, selected
                                        ' package and chemical IDs.
                                        Call HazShipment.ShowProvisions(Sys, objRS1.DefField("Special").Value(-1), ShipmentID, NC(flxPackage.SelectedRows(0).Cells(3).Value), .SelectedRows(0).Cells(7).Value)
                                    ElseIf m_intRegType = RegTypeType.IMO Then
                                        Call HazShipment.ShowIMOSProvisions(Sys, objRS1.DefField("Special").Value(-1), objRS.DefField("IMOInstruction").Value(-1))
                                    ElseIf m_intRegType = RegTypeType.TDG Then
                                        ' The TDG viewer also receives the IMOInstruction column.
                                        Call HazShipment.ShowTDGSProvisions(Sys, objRS1.DefField("Special").Value(-1), objRS.DefField("IMOInstruction").Value(-1))
                                    End If
                                Else
                                    ' Called without a style or title, so the message box uses its
                                    ' defaults.
                                    MsgBox("Special Provisions Do not exist for This Material!")
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With

        cmdSProvisions.Enabled = True
        Application.DoEvents()

    End Sub

    Private Sub cmdSProvisions_GotFocus(sender As Object, e As EventArgs) Handles cmdSProvisions.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdSProvisions)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Builds and shows a three-item popup of variation choices beside the button. Unlike the other
    ''' handlers, this one does not disable its button.
    ''' </summary>
    Private Sub cmdVariations_Click(sender As Object, e As EventArgs) Handles cmdVariations.Click
        Dim objmnu As ToolStripMenuItem

        With flxChemical
            If .Rows.Count < 1 Then
                MsgBox("Please Select a Material!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Else
                ' Clearing first keeps repeated clicks from stacking duplicate items; each click
                ' creates fresh items and handlers.
                ContextMenuStrip1.Items.Clear()

                objmnu = New ToolStripMenuItem
                objmnu.Name = "cmdStateOrigin"
                objmnu.Text = "State of Origin"
                ' All three items reach StartEvent with the clicked item as sender. The items
                ' differ only in Name and Text.
                AddHandler objmnu.Click, AddressOf StateOrigin_Click
                Call ContextMenuStrip1.Items.Add(objmnu)

                objmnu = New ToolStripMenuItem
                objmnu.Name = "cmdStateDest"
                objmnu.Text = "State of Destination"
                AddHandler objmnu.Click, AddressOf StateDest_Click
                Call ContextMenuStrip1.Items.Add(objmnu)

                objmnu = New ToolStripMenuItem
                objmnu.Name = "cmdOperator"
                objmnu.Text = "Operator"
                AddHandler objmnu.Click, AddressOf Operator_Click
                Call ContextMenuStrip1.Items.Add(objmnu)

                ' The popup is positioned relative to cmdVariations at (x1, y1).
                ContextMenuStrip1.Show(cmdVariations, New Point(x1, y1))

            End If
        End With

    End Sub

    ''' <summary>
    ''' Forwards sender and e unchanged, so StartEvent receives the menu item that was clicked.
    ''' </summary>
    Private Sub StateOrigin_Click(sender As Object, e As EventArgs)
        StartEvent(sender, e)
    End Sub

    Private Sub StateDest_Click(sender As Object, e As EventArgs)
        StartEvent(sender, e)
    End Sub

    Private Sub Operator_Click(sender As Object, e As EventArgs)
        StartEvent(sender, e)
    End Sub

    Private Sub cmdVariations_GotFocus(sender As Object, e As EventArgs) Handles cmdVariations.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdVariations)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' Opens the selected chemical in the package wizard, with the whole control disabled while it
    ''' runs.
    ''' </summary>
    Private Sub cmdViewChemical_Click(sender As Object, e As EventArgs) Handles cmdViewChemical.Click
        Dim blnBack As Boolean

        blnBack = False

        ' Every branch below re-enables the control.
        Me.Enabled = False

        If flxChemical.Rows.Count < 1 Then
            MsgBox("Please Select a Chemical for Viewing!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            Me.Enabled = True
        Else
            ' Zero, empty and False arguments fill the remaining parameters. blnBack is read after
            ' the call to decide what follows.
            Call ShipmentWizard.StartPackageWizard(Sys, m_intRegType, ShipmentID, NC(flxPackage.SelectedRows(0).Cells(3).Value), NC(flxChemical.SelectedRows(0).Cells(7).Value), 0, 0, "", 0, 0, False, blnBack, False)

            ' When blnBack is False, the shipment and packages are reloaded with Loading held True
            ' for the duration.
            If Not blnBack Then
                Loading = True
                Call LoadShipment()
                Call LoadPackages(0)
                Loading = False

                Me.Enabled = True
            Else
                ' When blnBack is True, there is no reload; UnloadForm is set and focus returns to
                ' the control.
                Me.Enabled = True
                UnloadForm = True
                Me.Focus()

            End If
        End If


    End Sub

    Private Sub cmdViewChemical_GotFocus(sender As Object, e As EventArgs) Handles cmdViewChemical.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdViewChemical)
        lblDetailStatus.Update()

    End Sub
    ''' <summary>
    ''' Clicking the grid shows its tooltip in the status line, using DoEvents rather than Update to
    ''' paint it.
    ''' </summary>
    Private Sub flxChemical_Click(sender As Object, e As EventArgs) Handles flxChemical.Click
        lblDetailStatus.Text = ToolTip1.GetToolTip(flxChemical)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' A double-click reuses the view handler, with the same empty-grid guard and wizard flow.
    ''' </summary>
    Private Sub flxChemical_DblClick(sender As Object, e As EventArgs) Handles flxChemical.DoubleClick
        Call cmdViewChemical_Click(sender, e)

    End Sub


End Class
