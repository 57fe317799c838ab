''' <summary>
''' A wizard step where the user picks a saved hazmat shipment template and adjusts its customer,
''' mode, quantity, units and explosive ID. Form_Load builds the grid columns and fills the mode and
''' customer combos. If ValidShip already carries a TemplateID, it shows that one template.
''' Searching runs LoadTemplates, which fills the grid and hands its first row to LoadTemplate;
''' LoadTemplate copies that template's stored values into the detail controls. cmdNext copies the
''' controls back into the shared ValidShip and sets OK2Continue, while cmdBack sets BackOne. The
''' caller must set Sys, ValidShip and DefaultModeID before the form loads, because Form_Load reads
''' them.
''' </summary>
Public Class frmShipWizTalvedex
    'API Parameters
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Form_Load sets this False, and only cmdNext sets it True, after copying the choices into
    ''' ValidShip; the caller reads it once the form closes.
    ''' </summary>
    Public OK2Continue As Boolean
    ''' <summary>
    ''' Only cmdBack sets this True, and OK2Continue stays False in that case.
    ''' </summary>
    Public BackOne As Boolean
    ''' <summary>
    ''' Shared with the caller. RegType and RegDescript are read from it, and cmdNext writes the
    ''' chosen template, customer, mode, quantity, units and explosive ID into it.
    ''' </summary>
    Public ValidShip As clsValidShip
    ''' <summary>
    ''' Only passed on to FillShipmentCombos.
    ''' </summary>
    Public DefaultModeID As Long

    'Grid Constants
    Private Const pTEMPLATEID As Integer = 0
    ''' <summary>
    ''' Cell indexes for flxTemplates; they must match the order in which Form_Load adds the
    ''' columns. cmdNext and flxTemplates_EnterCell use the literals 0 and 1, which match
    ''' pTEMPLATEID and pTEMPLATENAME.
    ''' </summary>
    Private Const pTEMPLATENAME As Integer = 1
    Private Const pMATERIAL As Integer = 2
    Private Const pCLASS As Integer = 3
    Private Const pUNNum As Integer = 4
    Private Const pPACKGROUP As Integer = 5
    Private Const pEXPLOSIVEID As Integer = 6
    Private Const pDOTE8249 As Integer = 7
    Private Const pTECHNAME As Integer = 8

    ''' <summary>
    ''' Loads the template into a separate clsValidShip and only fills controls from it, so the
    ''' form's ValidShip is untouched until cmdNext.
    ''' </summary>
    Private Sub LoadTemplate(ByVal v_lngTemplateID As Long)
        Dim rstPackage As CommonDBLayer.Arrayset = Nothing
        Dim rstChemical As CommonDBLayer.Arrayset = Nothing
        Dim l_strSQL As String
        Dim l_intLoop As Integer
        Dim l_objValidShip As clsValidShip

        l_objValidShip = New clsValidShip
        l_objValidShip.Sys = Sys
        l_objValidShip.Shipment.ShipmentID = v_lngTemplateID
        l_objValidShip.Shipment.LoadShipment()

        ' A blank customer on the template leaves whatever customer is already shown.
        If Len(Trim$(l_objValidShip.Shipment.CustomerID)) > 0 Then
            lkpCustomer.Value = l_objValidShip.Shipment.CustomerID
        End If
        ' Picks the mode entry whose ItemData equals the template's ModeID; if none matches, the
        ' current selection stays.
        For l_intLoop = 0 To cboModeID.ListCount - 1
            If cboModeID.ItemData(l_intLoop) = l_objValidShip.Shipment.ModeID Then
                cboModeID.ListIndex = l_intLoop
                Exit For
            End If
        Next l_intLoop

        l_strSQL = "SELECT PackageID" & _
                   " FROM ShipPackage" & _
                   " WHERE ShipmentID = " & v_lngTemplateID
        ' The ShipPackage and ShipChemical lookups each load at most one record into the temporary
        ' object; if a query fails or is empty, that part is skipped.
        If Sys.objCommonDB.OpenArraySet(l_strSQL, rstPackage) Then
            If Not rstPackage.IsEmptySet Then
                l_objValidShip.Package.PackageID = rstPackage.DefField("PackageID").Value(-1)
                l_objValidShip.Package.LoadPackage()
            End If
        End If

        l_strSQL = "SELECT ChemicalID" & _
                   " FROM ShipChemical" & _
                   " WHERE ShipmentID = " & v_lngTemplateID
        If Sys.objCommonDB.OpenArraySet(l_strSQL, rstChemical) Then
            If Not rstChemical.IsEmptySet Then
                l_objValidShip.Chemical.ChemicalID = rstChemical.DefField("ChemicalID").Value(-1)
                l_objValidShip.Chemical.LoadChemical()
                ' Flags must appear inside the literal "TALVEDEX|TALVEDEXAIR" for the quantity to
                ' start at zero. The length test is needed because InStr with an empty search
                ' string returns 1, so blank Flags would otherwise match.
                If InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim$(Sys.objSecurity.Flags)) > 0 Then
                    txtQty.Value = 0
                Else
                    txtQty.Value = l_objValidShip.Chemical.Qty
                End If

                ' Restricts the units list to units that convert to the template's RegUnits.
                LoadUnits(l_objValidShip.Chemical.RegUnits)

                ' Any RegUnits other than "L", blank included, shows "LB". This works because
                ' LoadUnits makes the abbreviation the combo's value column.
                If l_objValidShip.Chemical.RegUnits = "L" Then
                    cboUnitsAbbr.Text = "L"
                Else
                    cboUnitsAbbr.Text = "LB"
                End If

                ' Clearing first means the assignment below always changes the text, even when the
                ' new ID equals the one already shown.
                txtExplosiveID.Text = ""
                txtExplosiveID.Text = l_objValidShip.Chemical.ExplosiveID
            End If
        End If

        ' Lets pending window messages run so the newly filled controls repaint before control
        ' returns.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' With a template ID above zero, fetches just that template. Otherwise it searches with
    ''' v_strSearch, restricted in both cases to the current RegType and to rows whose Template flag
    ''' is set and non-zero.
    ''' </summary>
    Private Sub LoadTemplates(ByVal v_strSearch As String, ByVal v_lngTemplateID As Long)
        Dim rstTemplates As CommonDBLayer.Arrayset
        Dim rst_MaterialDesc As CommonDBLayer.Arrayset = Nothing
        Dim rowCur As DataGridViewRow
        Dim l_strSQL As String

        rstTemplates = Nothing
        rst_MaterialDesc = Nothing
        rowCur = Nothing

        ' The inner joins drop templates that lack a package or chemical row, and a template with
        ' several chemicals appears once per chemical.
        If v_lngTemplateID > 0 Then
            l_strSQL = "SELECT Shipments.ShipmentID, Shipments.TemplateName, ShipChemical.UNNum, Shipments.RegType, ShipChemical.Class, ShipChemical.PkGroup, ShipChemical.ExplosiveID, ShipChemical.TechnicalName, ShipPackage.DOTE8249, ShipChemical.HazmatID FROM ((Shipments INNER JOIN ShipPackage ON ShipPackage.ShipmentID = Shipments.ShipmentID) INNER JOIN ShipChemical ON ShipChemical.PackageID = ShipPackage.PackageID) WHERE Shipments.RegType = " & ValidShip.Shipment.RegType & " AND Shipments.Template <> 0 AND Shipments.Template Is Not Null AND Shipments.ShipmentID = " & v_lngTemplateID
        Else
            ' TemplateName and UNNum match the text anywhere, but Material and Class match only as
            ' a prefix. For example, searching "3" finds UN "1203" and class "3.1", but not class
            ' "1.3".
            l_strSQL = "SELECT Shipments.ShipmentID, Shipments.TemplateName, ShipChemical.UNNum, Shipments.RegType, ShipChemical.Class, ShipChemical.PkGroup, ShipChemical.ExplosiveID, ShipChemical.TechnicalName, ShipPackage.DOTE8249, ShipChemical.HazmatID FROM ((Shipments INNER JOIN ShipPackage ON ShipPackage.ShipmentID = Shipments.ShipmentID) INNER JOIN ShipChemical ON ShipChemical.PackageID = ShipPackage.PackageID) WHERE Shipments.RegType = " & ValidShip.Shipment.RegType & " AND Shipments.Template <> 0 AND Shipments.Template Is Not Null AND (Shipments.TemplateName Like '" & Sys.DBWildChar & Utility.ApConv(v_strSearch) & Sys.DBWildChar & "' OR ShipChemical.UNNum Like '" & Sys.DBWildChar & Utility.ApConv(v_strSearch) & Sys.DBWildChar & "' OR ShipChemical.Material Like '" & Utility.ApConv(v_strSearch) & Sys.DBWildChar & "' OR ShipChemical.Class Like '" & Utility.ApConv(v_strSearch) & Sys.DBWildChar & "') ORDER BY Shipments.TemplateName"
        End If

        If Sys.objCommonDB.OpenArraySet(l_strSQL, rstTemplates) Then
            With rstTemplates
                ' The grid is cleared only when the query opens; on a failed query the old rows
                ' remain.
                flxTemplates.Rows.Clear()
                If Not .IsEmptySet Then
                    ' Replaces the search text with the first result's name.
                    txtTemplateSearch.Text = .DefField("TemplateName").Value(-1)
                    .MoveFirst()
                    Do While Not .EOF
                        rowCur = New DataGridViewRow()
                        rowCur.CreateCells(flxTemplates)
                        flxTemplates.Rows.Add(rowCur)
                        ' Reads the row back from the grid so the cells set below belong to the
                        ' row the grid holds.
                        rowCur = flxTemplates.Rows(flxTemplates.Rows.Count - 1)

                        rowCur.Cells(pTEMPLATEID).Value = .DefField("ShipmentID").Value(-1)
                        rowCur.Cells(pTEMPLATENAME).Value = .DefField("TemplateName").Value(-1)
                        rowCur.Cells(pCLASS).Value = .DefField("Class").Value(-1)
                        rowCur.Cells(pUNNum).Value = .DefField("UNNum").Value(-1)
                        rowCur.Cells(pPACKGROUP).Value = .DefField("PKGroup").Value(-1)
                        rowCur.Cells(pEXPLOSIVEID).Value = .DefField("ExplosiveID").Value(-1)
                        rowCur.Cells(pTECHNAME).Value = .DefField("TechnicalName").Value(-1)
                        rowCur.Cells(pDOTE8249).Value = .DefField("DOTE8249").Value(-1)

                        ' The material name lives in a separate hazmat database, looked up per row
                        ' by RegType and HazmatID. If nothing is found, the Material cell stays
                        ' empty.
                        l_strSQL = "SELECT MaterialFullName" & _
                                   " FROM Hazmat" & _
                                   " WHERE Regtype = " & rstTemplates.DefField("RegType").Value(-1) & _
                                   " AND HazmatID = " & rstTemplates.DefField("HazMatID").Value(-1)

                        If Sys.objHazCommonDB.OpenArraySet(l_strSQL, rst_MaterialDesc) Then
                            If Not rst_MaterialDesc.IsEmptySet Then
                                rowCur.Cells(pMATERIAL).Value = rst_MaterialDesc.DefField("MaterialFullName").Value(-1)
                            End If
                        End If

                        .MoveNext()
                    Loop

                    ' Selects and loads the first row so the detail controls match what is
                    ' highlighted.
                    flxTemplates.Rows(0).Selected = True
                    LoadTemplate(flxTemplates.Rows(0).Cells(0).Value)
                Else
                    ' On no match, the grid is left empty and the detail controls keep their
                    ' previous values.
                    MsgBox("No Templates Found!", vbExclamation + vbOKOnly, "Haz-Shipper")
                End If

            End With
        End If

        If flxTemplates.Visible And flxTemplates.Enabled Then
            flxTemplates.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fills the units combo with two "|"-separated columns (abbreviation, description), and each
    ''' item's ItemData holds its ToUnit.
    ''' </summary>
    Private Sub LoadUnits(ByVal v_strShippingUnits As String)
        Dim rstUnits As CommonDBLayer.Arrayset = Nothing
        Dim l_strSQL As String

        With cboUnitsAbbr
            .Clear()

            .Cols = 2

            .ColDelim = "|"

            .ListBoxWidth = 117

            .ColWidth(0) = 33
            .ColAlignment(0) = CyleNix.ctlComboBox.ColAlignType.LEFT_ALIGN

            .ColWidth(1) = 100
            .ColAlignment(1) = CyleNix.ctlComboBox.ColAlignType.LEFT_ALIGN

            .HeaderText = "Unit|Description"

            ' Blank input lists every unit. Otherwise only units whose ToUnit equals the
            ' upper-cased input are listed; for example "l" queries ToUnit = 'L'.
            If Len(Trim$(v_strShippingUnits)) = 0 Then
                l_strSQL = "SELECT Abbreviation, Units, ToUnit" & _
                           " FROM Units" & _
                           " ORDER BY Abbreviation"
            Else
                v_strShippingUnits = UCase$(v_strShippingUnits)
                l_strSQL = "SELECT Abbreviation, Units, ToUnit" & _
                           " FROM Units" & _
                           " WHERE ToUnit = '" & Utility.ApConv(v_strShippingUnits) & "'" & _
                           " ORDER BY Abbreviation"
            End If

            If Sys.objCommonDB.OpenArraySet(l_strSQL, rstUnits) Then
                If Not rstUnits.IsEmptySet Then
                    rstUnits.MoveFirst()
                    Do While Not rstUnits.EOF
                        .AddItem(rstUnits.DefField("Abbreviation").Value(-1) & "|" & rstUnits.DefField("Units").Value(-1))
                        .ItemData(.ListCount - 1) = rstUnits.DefField("ToUnit").Value(-1)
                        rstUnits.MoveNext()
                    Loop
                End If
            End If

            ' Makes the abbreviation the combo's value, which is what LoadTemplate and cmdNext
            ' read through Text.
            .ValueCol = 0
        End With
    End Sub
    ''' <summary>
    ''' Each GotFocus handler copies the control's tooltip into the status line. Update repaints the
    ''' label at once, without handling other messages.
    ''' </summary>
    Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboModeID)
        lblDetailStatus.Update()
    End Sub
    Private Sub cboUnitsAbbr_GotFocus(ByVal UniqueID As Object) Handles cboUnitsAbbr.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboUnitsAbbr)
        lblDetailStatus.Update()
    End Sub
    ''' <summary>
    ''' Closes with BackOne True and OK2Continue still False, so ValidShip keeps whatever it held
    ''' before.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        BackOne = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' The buttons clear the status line rather than show a tooltip.
    ''' </summary>
    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    ''' <summary>
    ''' Declining leaves the form open. Confirming closes it with both OK2Continue and BackOne
    ''' False.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If MsgBox("Are you Sure You Want to Cancel This Package!", _
           vbQuestion + vbYesNo, _
           "Cancel Package") = vbYes Then
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Call HelpFile.ShowHelp(Me, ToolTip1, "", False, False)
    End Sub
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim rstChemical As CommonDBLayer.Arrayset = Nothing
        Dim l_strSQL As String

        ' A selected row becomes the chosen template. With no row, this runs the search (or asks
        ' for search text when the box is empty) instead and stays open so the user can pick.
        If flxTemplates.SelectedRows.Count > 0 Then
            ValidShip.Shipment.TemplateID = flxTemplates.SelectedRows(0).Cells(0).Value
        Else
            cmdUNNum_Click(sender, e)
            Exit Sub
        End If

        ' Reads the template's stored ExplosiveID and RegUnits to set the units and to compare
        ' against the text box.
        l_strSQL = "SELECT ExplosiveID, RegUnits" & _
                   " FROM ShipChemical" & _
                   " WHERE ShipmentID = " & Utility.NC(flxTemplates.SelectedRows(0).Cells(0).Value)

        If Sys.objCommonDB.OpenArraySet(l_strSQL, rstChemical) Then
            With rstChemical
                If Not .IsEmptySet Then
                    ' Both the regulatory and the shipping units are taken from the template's
                    ' RegUnits.
                    ValidShip.Chemical.RegUnits = .DefField("RegUnits").Value(-1)
                    ValidShip.Chemical.ShippingUnits = .DefField("RegUnits").Value(-1)

                    ' A changed explosive ID can be saved back. The UPDATE touches every
                    ' ShipChemical row of that template shipment, not only the one shown.
                    If Not .DefField("ExplosiveID").Value(-1) = txtExplosiveID.Text Then
                        If MsgBox("Update Template with new ""Explosive ID / DOT-E"" number?", vbYesNo, "Haz-Shipper") = vbYes Then
                            l_strSQL = "UPDATE ShipChemical" & _
                                       " SET ExplosiveID = '" & Utility.ApConv(txtExplosiveID.Text) & "'" & _
                                       " WHERE ShipmentID = " & flxTemplates.SelectedRows(0).Cells(0).Value
                            Call Sys.objCommonDB.ExecuteSQL(l_strSQL)
                        End If
                    End If
                End If
            End With
        End If

        ' Set even when the chemical query failed or was empty, so continuing does not depend on
        ' it.
        OK2Continue = True
        ValidShip.Shipment.CustomerID = lkpCustomer.Value
        ' With no mode selected, ListIndex is -1 and ModeID becomes 0.
        If cboModeID.ListIndex >= 0 Then
            ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
        Else
            ValidShip.Shipment.ModeID = 0
        End If
        ' Values come from the controls, so any edits the user made after LoadTemplate filled them
        ' carry forward.
        ValidShip.Chemical.Qty = txtQty.Value
        ValidShip.Chemical.UnitsAbbr = cboUnitsAbbr.Text
        ValidShip.Chemical.ExplosiveID = txtExplosiveID.Text
        Me.Close()
    End Sub
    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    ''' <summary>
    ''' Searches only when the box holds non-blank text; otherwise it warns and returns focus to the
    ''' search box.
    ''' </summary>
    Private Sub cmdUNNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUNNum.Click
        If Len(Trim$(txtTemplateSearch.Text)) > 0 Then
            Call LoadTemplates(txtTemplateSearch.Text, 0)
            Exit Sub
        End If

        MsgBox("Please Enter a Template, UN #, or a Material Name!", vbExclamation + vbOKOnly, "Haz-Shipper")
        txtTemplateSearch.Focus()
    End Sub
    ''' <summary>
    ''' Every cell entry reloads the selected template. This overwrites the search text and any
    ''' edits to quantity, units or explosive ID.
    ''' </summary>
    Private Sub flxTemplates_EnterCell(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxTemplates.CellEnter
        If flxTemplates.SelectedRows.Count > 0 Then
            txtTemplateSearch.Text = flxTemplates.SelectedRows(0).Cells(1).Value
            LoadTemplate(flxTemplates.SelectedRows(0).Cells(0).Value)
        End If
    End Sub
    Private Sub flxTemplates_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxTemplates.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(flxTemplates)
        lblDetailStatus.Update()
    End Sub
    ''' <summary>
    ''' The width is raised to the column's MinimumWidth when smaller, so the hidden ID column asked
    ''' for width 0 gets that minimum. AutoSizeMode None keeps the width fixed.
    ''' </summary>
    Private Function AddColumn(ByVal v_strTitle As String, ByVal v_lngWidth As Long, _
                             Optional ByVal v_intAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter) As DataGridViewColumn
        AddColumn = New DataGridViewColumn
        With AddColumn
            .HeaderText = v_strTitle
            .Width = Math.Max(v_lngWidth, .MinimumWidth)
            .CellTemplate = New DataGridViewTextBoxCell
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = v_intAlign
        End With
    End Function
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim datColumn As DataGridViewColumn

        ' Reset on each load so a closed form reports success only through cmdNext.
        OK2Continue = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        ' Column 0 is hidden and holds the ShipmentID that LoadTemplate and cmdNext read.
        datColumn = AddColumn("", 0)
        datColumn.Visible = False
        Call flxTemplates.Columns.Add(datColumn)

        Call flxTemplates.Columns.Add(AddColumn("Template Name", 167, DataGridViewContentAlignment.MiddleLeft))
        Call flxTemplates.Columns.Add(AddColumn("Material", 167, DataGridViewContentAlignment.MiddleLeft))
        Call flxTemplates.Columns.Add(AddColumn("Class", 37))
        Call flxTemplates.Columns.Add(AddColumn("UN ID#", 63, DataGridViewContentAlignment.MiddleCenter))
        Call flxTemplates.Columns.Add(AddColumn("PG", 20))
        Call flxTemplates.Columns.Add(AddColumn("Explosive ID", 73))
        Call flxTemplates.Columns.Add(AddColumn("DOT-E-SPEC", 73))
        Call flxTemplates.Columns.Add(AddColumn("Technical Name", 200))

        ' Must run before LoadTemplates, so the mode combo has entries for LoadTemplate to select.
        Call HazShipment.FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

        ' Columns must already exist here, because LoadTemplates builds rows with CreateCells from
        ' the grid's columns.
        If ValidShip.Shipment.TemplateID > 0 Then
            LoadTemplates("", ValidShip.Shipment.TemplateID)
        End If

        ' Applied after any template load, so ValidShip's customer replaces the one LoadTemplate
        ' set.
        lkpCustomer.Value = ValidShip.Shipment.CustomerID

        ' Cleared so that leaving through Back or Cancel reports no template; only cmdNext sets it
        ' again from the selected row.
        ValidShip.Shipment.TemplateID = 0
    End Sub
    Private Sub lkpCustomer_GotFocus(ByVal UnqueID As Object) Handles lkpCustomer.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer)
        lblDetailStatus.Update()
    End Sub
    Private Sub txtExplosiveID_GotFocus(ByVal UnqueID As Object) Handles txtExplosiveID.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtExplosiveID)
        lblDetailStatus.Update()
    End Sub
    Private Sub txtQty_GotFocus(ByVal UnqueID As Object) Handles txtQty.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtQty)
        lblDetailStatus.Update()
    End Sub
    Private Sub txtTemplateSearch_GotFocus(ByVal UnqueID As Object) Handles txtTemplateSearch.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtTemplateSearch)
        lblDetailStatus.Update()
    End Sub
End Class
