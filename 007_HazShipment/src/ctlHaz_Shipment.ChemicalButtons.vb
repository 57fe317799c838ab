' Handles the mode combo and the command buttons of the shipment editing control: it lays out the
' package and chemical grids, adds and deletes packages and materials, applies templates, and
' opens the packaging report, ERG lookup, material info and MSDS file. Handlers read the selected
' package row's cell 3 as the PackageID and the selected chemical row's cell 7 as the ChemicalID,
' then load or delete the matching records. After any change they reload with LoadShipment and
' LoadPackages or LoadChemicals while Loading is True, so cboModeID_Change ignores those
' programmatic updates. Me.Enabled or the clicked button is turned off during the work so a second
' click can't start it again.
Imports CommonSystem
Imports CommonDBLayer
Imports VB = Microsoft.VisualBasic
Imports TorviLin

Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the column layouts that every handler below indexes by position: package cells 3 and
    ''' 4 are read as PackageID and FormType, and chemical cells 6 and 7 are read as the ERG text
    ''' and the ChemicalID, so adding or reordering columns here shifts what those handlers read.
    ''' </summary>
    Private Sub SetupGrids()
        Dim X As DataGridViewColumn

        ' Each reset of the shipment lays the grids out anew, so the columns of the last one go first.
        flxPackage.Columns.Clear() : flxChemical.Columns.Clear()
        flxPackage.Columns.Add(AddColumn("Qty", 33))
        X = AddColumn("Outer Packaging", 233)
        X.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        flxPackage.Columns.Add(X)
        flxPackage.Columns.Add(AddColumn("Weight", 50))
        X = AddColumn("PackageID", 0)
        X.Visible = False
        flxPackage.Columns.Add(X)
        X = AddColumn("FormType", 0)
        X.Visible = False
        flxPackage.Columns.Add(X)
        flxPackage.Columns.Add(AddColumn("Over Packed", 80))
        X = AddColumn("", 0)
        X.Visible = False
        flxPackage.Columns.Add(X)
        X = AddColumn("", 0)
        X.Visible = False
        flxPackage.Columns.Add(X)

        flxChemical.Columns.Add(AddColumn("UN ID#", 60))
        X = AddColumn("Shipping Name", 250)
        X.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        flxChemical.Columns.Add(X)
        flxChemical.Columns.Add(AddColumn("Class", 36))
        flxChemical.Columns.Add(AddColumn("SubRisk", 50))
        flxChemical.Columns.Add(AddColumn("PG", 30))
        flxChemical.Columns.Add(AddColumn("Qty/Units", 80))
        ' The Material ID column gets a width of 67 only for mode IDs 6, 7, 8, 9, 16 and 17, and a
        ' width of 0 for any other mode; for example mode 7 gives 67 and mode 1 gives 0.
        X = AddColumn("Material ID", CType(IIf(m_intModeID = 6 Or m_intModeID = 7 Or m_intModeID = 8 Or m_intModeID = 9 Or m_intModeID = 16 Or m_intModeID = 17, 67, 0), Long))
        ' Visibility follows the width chosen above, so the 67-wide column shows and the 0-wide
        ' one is hidden; any width of 5 or less counts as hidden.
        X.Visible = (X.Width > 5)
        flxChemical.Columns.Add(X)
        X = AddColumn("ERG #", 0)
        X.Visible = False
        flxChemical.Columns.Add(X)
    End Sub

    ''' <summary>
    ''' Runs for the operator and origin/destination state buttons, and it needs a selected chemical
    ''' row because it reads that row's cell 7.
    ''' </summary>
    Private Sub StartEvent(ByVal sender As Object, ByVal e As EventArgs, Optional ByVal v_blnUseName As Boolean = False)

        ' Makes the Decision on What Event to Fire, based on the Command Button which fired the Event.
        Select Case UCase(sender.Name)
            Case "CMDOPERATOR", "CMDSTATEORIGIN", "CMDSTATEDEST"
                ' A fresh clsShipment is loaded from the database for each call, so the variations
                ' dialog sees the saved shipment rather than anything held on the control.
                Dim objShipment As New clsShipment
                objShipment.Sys = Sys
                objShipment.ShipmentID = ShipmentID
                objShipment.LoadShipment()
                ShowVariations(Sys, UCase(sender.Name), objShipment, flxChemical.SelectedRows(0).Cells(7).Value)
        End Select

    End Sub


    Private Sub cboModeID_Change(ByVal uniqueid As Object) Handles cboModeID.Change
        ' Programmatic reloads set Loading, so only a user's change of mode is validated here.
        If Not Loading Then
            Me.Enabled = False
            ' If the new mode fails validation, the saved shipment is reloaded and the combo text
            ' is put back to the mode stored when the combo got focus; Loading stays True
            ' meanwhile so these changes don't re-enter this handler.
            If Not ShipmentValidate() Then
                Loading = True
                LoadShipment()
                cboModeID.Text = m_strPrevMode
                Loading = False
            End If
            Me.Enabled = True
        End If


    End Sub

    Private Sub cboModeID_GotFocus(ByVal UniqueID As Object) Handles cboModeID.GotFocus
        ' Focus handlers copy the control's tooltip into the status label. Update repaints it at
        ' once without handling other messages, so the click that gave the focus still arrives.
        lblDetailStatus.Text = ToolTip1.GetToolTip(CType(cboModeID, System.Windows.Forms.Control))

        'Stores the CurrentMode in the eventuality that the 
        'user chooses a Invalid Destination.
        m_prevModeID = cboModeID.ItemData(cboModeID.ListIndex)
        ' cboModeID_Change writes this text back into the combo, not the ItemData, when the new
        ' mode is rejected.
        m_strPrevMode = cboModeID.Text

        lblDetailStatus.Update()

    End Sub

    Private Sub cmd3DBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd3DBox.Click
        Dim objRS As Arrayset

        objRS = Nothing

        ' A 49 CFR system of type "B" can't produce the packaging view, so the handler stops
        ' before loading anything.
        If Sys.g_bln49CFR And Sys.g_strSysType = "B" Then
            VB.MsgBox("Not Available with your System!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            GoTo TheExit
        End If

        Dim objvalidShip As New clsValidShip
        objvalidShip.Sys = Sys
        objvalidShip.Shipment.ShipmentID = ShipmentID
        objvalidShip.Shipment.LoadShipment()
        If flxPackage.SelectedRows.Count = 0 Then
            VB.MsgBox("Please Select a Package for Viewing!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            GoTo TheExit
        End If
        ' The package and chemical are loaded from the selected rows of both grids, so a material
        ' must also be selected or the chemical row lookup fails.
        objvalidShip.Package.PackageID = NC(flxPackage.SelectedRows(0).Cells(3).Value)
        objvalidShip.Package.LoadPackage()
        objvalidShip.Chemical.ChemicalID = NC(flxChemical.SelectedRows(0).Cells(7).Value)
        objvalidShip.Chemical.LoadChemical()
        ' For RegType 3 or 4, a UN3496 material flagged NoShippingPapers gets a message and no
        ' report.
        If objvalidShip.Shipment.RegType = 3 Or objvalidShip.Shipment.RegType = 4 Then
            If objvalidShip.Chemical.UNNum = "UN3496" And objvalidShip.Chemical.NoShippingPapers Then
                VB.MsgBox("Non-Hazardous Material if under 100kg!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                GoTo TheExit
            End If
        End If

        Dim strSQL As String
        ' The company's USEIDLABELLTDQTY column is queried, but only the presence of a row is
        ' used: if the query opens and returns no rows, the handler exits. Single quotes in the
        ' CompanyID are doubled so the value stays inside the SQL literal.
        strSQL = "SELECT USEIDLABELLTDQTY FROM Company " & " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
            If objRS.IsEmptySet Then GoTo TheExit
        End If

        ' The button is disabled and DoEvents repaints it before the report runs, so the user sees
        ' it greyed out and can't click again.
        cmd3DBox.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        If flxPackage.SelectedRows.Count > 0 Then
            ' The report template is chosen from the package's FormType cell: "BOX", "DRUM" and
            ' "CYLINDER" pick 3DBox, 3DDrum and 3DCylinder, and any other form type opens no
            ' report. The package ID is used both in the filter text and as a numeric argument.
            Select Case flxPackage.SelectedRows(0).Cells(4).Value
                Case "BOX" 'Box Packaging Instructions
                    RunReport(Sys, "3DBox", "Box Packaging Instructions", "Box Packaging Instructions", "", "PrintPaperWork.PackageID = " & flxPackage.SelectedRows(0).Cells(3).Value, "", "N", "N", "OverPack", "N", False, False, "", 0, NC(flxPackage.SelectedRows(0).Cells(3).Value), 0, 0, "", 1)
                Case "DRUM" 'Drum Packaging Instructions
                    RunReport(Sys, "3DDrum", "Box Packaging Instructions", "Box Packaging Instructions", "", "PrintPaperWork.PackageID = " & flxPackage.SelectedRows(0).Cells(3).Value, "", "N", "N", "OverPack", "N", False, False, "", 0, NC(flxPackage.SelectedRows(0).Cells(3).Value), 0, 0, "", 1)
                Case "CYLINDER" 'Cylinder Packaging Instructions
                    RunReport(Sys, "3DCylinder", "Box Packaging Instructions", "Box Packaging Instructions", "", "PrintPaperWork.PackageID = " & flxPackage.SelectedRows(0).Cells(3).Value, "", "N", "N", "OverPack", "N", False, False, "", 0, NC(flxPackage.SelectedRows(0).Cells(3).Value), 0, 0, "", 1)
            End Select
        Else
            VB.MsgBox("Please Select a Package for Viewing!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If
        cmd3DBox.Enabled = True
        System.Windows.Forms.Application.DoEvents()

' Every jump to this label comes before the button is disabled, so leaving early never leaves it
' greyed out.
TheExit:

    End Sub

    Private Sub cmd3DBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd3DBox.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmd3DBox)
        lblDetailStatus.Update()

    End Sub
    Private Sub cmdAddCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddCustomer.Click
        Dim objSW As frmSW

        Dim objDef As New DefFields
        cmdAddCustomer.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        ' The generic record form is opened on table 5 in new-record mode, with COMPANYID
        ' defaulted to the signed-in company and the list limited to that company's customers.
        objSW = New frmSW(Sys)
        With objSW
            objDef.Add("COMPANYID", Sys.objSecurity.CompanyID, "")
            .objNewDefaults = objDef
            .WhereClause = "Customers.CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
            .Default2New = True
            .TableNumber = 5
            .ShowDialog()
        End With
        ' The customer lookup is refreshed with Loading set, so a newly added customer can be
        ' picked without the refresh counting as a user edit.
        Loading = True
        lkpCustomer.Refresh()
        Loading = False

        cmdAddCustomer.Enabled = True
        System.Windows.Forms.Application.DoEvents()


    End Sub

    Private Sub cmdAddCustomer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddCustomer.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdAddCustomer)
        lblDetailStatus.Update()

    End Sub


    Private Sub cmdAddTemplateMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTemplateMaterial.Click
        Dim objTemplate As frmShipTemplate
        Dim strError As String
        strError = ""

        Me.Enabled = False

        ' With no package selected, the click does nothing, because the template is applied to the
        ' selected package.
        If flxPackage.SelectedRows.Count > 0 Then
            ' ValidShipmentAdd is called with False in the fourth argument, where the
            ' package-template button passes True; if it fails, any error text is shown and the
            ' control is re-enabled before leaving.
            If Not ValidShipmentAdd(Sys, m_intRegType, ShipmentID, False, strError, 0, False) Then
                If Len(Trim(strError)) > 0 Then
                    VB.MsgBox(strError, MsgBoxStyle.Exclamation, "HazShipper")
                End If
                Me.Enabled = True
                Exit Sub
            End If

            objTemplate = New frmShipTemplate
            With objTemplate
                .Sys = Sys
                .ShipmentID = ShipmentID
                .PackageID = flxPackage.SelectedRows(0).Cells(3).Value
                .ShowDialog()
            End With
            ' Both the shipment and the chemicals of the package that got the template are
            ' reloaded, so the material grid shows the added rows.
            Loading = True
            LoadShipment()
            LoadChemicals(flxPackage.SelectedRows(0).Cells(3).Value)
            Loading = False
        End If

        Me.Enabled = True

    End Sub


    Private Sub cmdAddTemplateMaterial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddTemplateMaterial.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdAddTemplateMaterial)
        lblDetailStatus.Update()

    End Sub


    Private Sub cmdAddTemplatePackage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTemplatePackage.Click
        Dim objTemplate As frmShipTemplate
        Dim strError As String
        strError = ""

        Me.Enabled = False


        ' Validation runs before the template form opens, so a shipment that can't take another
        ' package never shows the dialog.
        If Not ValidShipmentAdd(Sys, m_intRegType, ShipmentID, True, strError, 0, False) Then
            If Len(Trim(strError)) > 0 Then
                VB.MsgBox(strError, MsgBoxStyle.Exclamation, "HazShipper")
            End If
            Me.Enabled = True
            Exit Sub
        End If

        objTemplate = New frmShipTemplate
        With objTemplate
            .Sys = Sys
            .ShipmentID = ShipmentID
            .ShowDialog()
        End With
        ' A package template can add packages, so the whole package grid is rebuilt instead of
        ' only the chemical list.
        Loading = True
        LoadShipment()
        LoadPackages(0)
        Loading = False
        Me.Enabled = True

    End Sub


    Private Sub cmdAddTemplatePackage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddTemplatePackage.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdAddTemplatePackage)
        lblDetailStatus.Update()

    End Sub
    Private Sub cmdDeleteChemical_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteChemical.Click
        Dim sSQL As String
        Dim strError As String
        strError = ""

        Me.Enabled = False


        If flxChemical.SelectedRows.Count > 0 Then
            Dim msg As String
            msg = "Delete Highlighted Material?"
            ' The grid's row count is read before anything is deleted, so the warning shows when
            ' two rows or fewer are listed.
            If flxChemical.Rows.Count <= 2 Then msg = msg & vbCr & "NOTE - Removing the last Material will delete the entire shipment!"

            If VB.MsgBox(msg, MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then
                ' All deletes below share one transaction, so a failed validation can roll back
                ' the material's removal.
                Sys.objCommonDB.BeginTrans()
                sSQL = "DELETE FROM ShipChemical WHERE ChemicalID = " & NC(flxChemical.SelectedRows(0).Cells(7).Value)
                Sys.objCommonDB.ExecuteSQL(sSQL)

                ' Remove Link between Special Provision and Chemical
                sSQL = "DELETE FROM SpecialProvisions WHERE ChemicalID = " & NC(flxChemical.SelectedRows(0).Cells(7).Value)
                Sys.objCommonDB.ExecuteSQL(sSQL)
                ' The row count is still the count before the delete; one listed row means the
                ' package has just lost its only material, so the package and its special
                ' provisions are removed as well.
                If flxChemical.Rows.Count <= 1 Then

                    ' Remove Link between Special Provision and Package
                    sSQL = "DELETE FROM SpecialProvisions WHERE PackageID = " & NC(flxPackage.SelectedRows(0).Cells(3).Value)
                    Sys.objCommonDB.ExecuteSQL(sSQL)

                    sSQL = "DELETE FROM ShipPackage WHERE PackageID = " & NC(flxPackage.SelectedRows(0).Cells(3).Value)
                    Sys.objCommonDB.ExecuteSQL(sSQL)

                    ' If that package was also the only one listed, the shipment and its overpack
                    ' rows are deleted too, the transaction is committed, and the editor closes
                    ' through ExitShipment.
                    If flxPackage.Rows.Count <= 1 Then
                        sSQL = "DELETE FROM Shipments WHERE ShipmentID = " & CStr(ShipmentID)
                        Sys.objCommonDB.ExecuteSQL(sSQL)
                        sSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & CStr(ShipmentID)
                        Sys.objCommonDB.ExecuteSQL(sSQL)
                        Sys.objCommonDB.CommitTrans()


                        Me.Enabled = True
                        ExitShipment(False)
                        Exit Sub
                    End If
                Else
                    ' When other materials remain, the shipment is checked again; if it no longer
                    ' validates, the deletes are rolled back and the error is shown, leaving the
                    ' grids as they were.
                    If Not ValidShipment(Sys, ShipmentID, strError, Nothing, False, 0, "", "", "", "", 0, "", False, "", 0) Then
                        Me.Enabled = True
                        Sys.objCommonDB.RollBack()
                        If Len(Trim(strError)) > 0 Then
                            VB.MsgBox(strError, MsgBoxStyle.Exclamation, "Haz-Shipper")
                        End If
                        Exit Sub
                    End If
                    Loading = True
                    LoadShipment()
                    LoadPackages(0)
                    Loading = False
                End If
                ' Changes are committed only after the checks above pass; choosing No in the
                ' prompt touches nothing.
                Sys.objCommonDB.CommitTrans()
            End If
        Else
            VB.MsgBox("Please Select a Package!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If

        Me.Enabled = True

    End Sub

    Private Sub cmdDeleteChemical_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteChemical.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdDeleteChemical)
        lblDetailStatus.Update()

    End Sub
    Private Sub cmdDeletePackage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeletePackage.Click
        Dim sSQL As String
        Dim strError As String
        strError = ""

        Me.Enabled = False
        ' Materials, the package row and its special provisions are deleted one after another
        ' without a transaction, keyed on the selected package's cell 3.
        If flxPackage.Rows.Count > 0 Then
            Dim msg As String
            msg = "Delete Highlighted Package?"
            If flxPackage.Rows.Count <= 1 Then msg = msg & vbCr & "NOTE - Removing the last package will delete the entire shipment!"
            If VB.MsgBox(msg, MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then

                sSQL = "DELETE FROM ShipChemical WHERE PackageID = " & NC(flxPackage.SelectedRows(0).Cells(3).Value)
                Sys.objCommonDB.ExecuteSQL(sSQL)

                sSQL = "DELETE FROM ShipPackage WHERE PackageID = " & NC(flxPackage.SelectedRows(0).Cells(3).Value)
                Sys.objCommonDB.ExecuteSQL(sSQL)

                sSQL = "DELETE FROM SpecialProvisions WHERE PackageID = " & NC(flxPackage.SelectedRows(0).Cells(3).Value)
                Sys.objCommonDB.ExecuteSQL(sSQL)

                ' With one listed row, the deleted package was the last one, so the Shipments row
                ' is removed and the editor is closed.
                If flxPackage.Rows.Count <= 1 Then
                    sSQL = "DELETE FROM Shipments WHERE ShipmentID = " & CStr(ShipmentID)
                    Sys.objCommonDB.ExecuteSQL(sSQL)
                    Me.Enabled = True
                    ExitShipment(False)
                    Exit Sub
                Else
                    ' The validation's return value is not used here; the grids reload either way.
                    ValidShipment(Sys, ShipmentID, strError, Nothing, False, 0, "", "", "", "", 0, "", False, "", 0)
                    Loading = True
                    LoadShipment()
                    LoadPackages(0)
                    Loading = False
                End If
            End If
        Else
            VB.MsgBox("Please Select a Package!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If

        Me.Enabled = True

    End Sub

    Private Sub cmdDeletePackage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeletePackage.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdDeletePackage)
        lblDetailStatus.Update()

    End Sub


    Private Sub cmdERG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdERG.Click
        Dim lngERG As Long

        ' The ERG number is read from chemical cell 6 and needs a selected material row; a blank
        ' cell gives a message.
        If Len(Trim(flxChemical.SelectedRows(0).Cells(6).Value)) = 0 Then
            VB.MsgBox("ERG # Does not Exist!", MsgBoxStyle.Exclamation, "Display ERG Number")
            Exit Sub
        End If

        ' Only the first three characters are checked and used. For example "128P" gives "128",
        ' which is numeric, so ERG 128 is shown, while "12A" fails the check.
        If Not IsNumeric(VB.Left(flxChemical.SelectedRows(0).Cells(6).Value, 3)) Then
            VB.MsgBox("Invalid ERG #!", MsgBoxStyle.Exclamation, "Display ERG Number")
            Exit Sub
        End If

        cmdERG.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        ' Val turns the three characters into the number that ShowERGCode looks up.
        lngERG = Val(VB.Left(flxChemical.SelectedRows(0).Cells(6).Value, 3))
        ShowERGCode(Sys, lngERG)

        cmdERG.Enabled = True
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ExitShipment(False)
    End Sub

    Private Sub cmdExit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdExit)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        Dim objSW As frmSW

        cmdInfo.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        With flxChemical
            ' FormOnly opens a single record: the material whose ChemicalID is in cell 7 of the
            ' selected row.
            If .Rows.Count >= 1 Then
                objSW = New frmSW(Sys)
                With objSW
                    .FormOnly = True
                    .WhereClause = "ShipChemical.ChemicalID = " & flxChemical.SelectedRows(0).Cells(7).Value
                    ' Each regulation type opens its own detail table: CFR uses 26, IATA 41, IMO
                    ' 75 and TDG 124. Any other type leaves TableNumber as the form already had
                    ' it.
                    If m_intRegType = RegTypeType.CFR Then
                        .TableNumber = 26
                    ElseIf m_intRegType = RegTypeType.IATA Then
                        .TableNumber = 41
                    ElseIf m_intRegType = RegTypeType.IMO Then
                        .TableNumber = 75
                    ElseIf m_intRegType = RegTypeType.TDG Then
                        .TableNumber = 124
                    End If
                    .ShowDialog()
                End With
            Else
                VB.MsgBox("Please Select a Material!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            End If
        End With

        cmdInfo.Enabled = True
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub cmdInfo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdInfo)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdMSDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMSDS.Click
        Dim blnExists As Boolean
        Dim objvalidShip As New clsValidShip
        objvalidShip.Sys = Sys
        objvalidShip.Shipment.ShipmentID = ShipmentID
        objvalidShip.Shipment.LoadShipment()
        ' An MSDS counts as present only when the shipment stores a non-blank file name and Dir
        ' finds that file on disk, so a stored path to a missing file leads to the add prompt.
        blnExists = (Len(Trim(objvalidShip.Shipment.MSDSFileName)) > 0)
        If blnExists Then blnExists = (Len(Trim(Dir(objvalidShip.Shipment.MSDSFileName))) > 0)

        If blnExists Then
            'Logic Opens a MSDS
            cmdMSDS.Enabled = False
            System.Windows.Forms.Application.DoEvents()

            DisplayMSDS(objvalidShip.Shipment.MSDSFileName)

            cmdMSDS.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Else
            'Logic adds an MSDS to the ShipmentID
            If VB.MsgBox("MSDS Does not Exist!  Would you like to add one now?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then

                With OpenFileDialog1
                    .InitialDirectory = "C:\"
                    .FilterIndex = 1
                    .FileName = ""

                    'If No File was Selected no Path was chosen then the user canceled the dialog.
                    On Error Resume Next
                    .ShowDialog()
                    On Error GoTo 0

                    ' A name with neither "\" nor "/" is treated as a cancel, and nothing is
                    ' saved.
                    If InStr(1, .FileName, "\") = 0 And InStr(1, .FileName, "/") = 0 Then
                        Exit Sub
                    End If

                    Dim strFileName As String
                    strFileName = .FileName

                    ' The chosen path is checked again with Dir before it is written to the
                    ' shipment.
                    If Len(Dir(strFileName)) = 0 Then
                        VB.MsgBox("File Does Not Exist!!", MsgBoxStyle.Exclamation, "Haz-Shipper")
                        Exit Sub
                    End If

                    ' Only the file path is stored on the shipment and saved; the file itself is
                    ' not copied.
                    objvalidShip.Shipment.MSDSFileName = strFileName
                    objvalidShip.Shipment.SaveShipment()

                    VB.MsgBox("The MSDS has been added to this shipment!", MsgBoxStyle.Exclamation, "Haz-Shipper MSDS")

                End With

            End If
        End If

    End Sub

    Private Sub cmdMSDS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMSDS.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdMSDS)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdNewChemical_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewChemical.Click
        Dim strError As String
        strError = ""

        Me.Enabled = False


        ' A new material needs an existing package; with an empty package grid the click does
        ' nothing.
        If flxPackage.Rows.Count > 0 Then
            If Not ValidShipmentAdd(Sys, m_intRegType, ShipmentID, False, strError, 0, False) Then
                If Len(Trim(strError)) > 0 Then
                    VB.MsgBox(strError, MsgBoxStyle.Exclamation, "HazShipper")
                End If
                Me.Enabled = True
                Exit Sub
            End If

            ' The package wizard is started for the selected package's ID, after the same add
            ' validation that the material template uses.
            StartPackageWizard(Sys, CInt(m_intRegType), ShipmentID, flxPackage.SelectedRows(0).Cells(3).Value, 0, 0, 0, "", 0, 0, False, False, False)
            Loading = True
            LoadShipment()
            ' The selected package's ID is passed to LoadPackages, where the other reloads pass 0.
            LoadPackages(flxPackage.SelectedRows(0).Cells(3).Value)
            Loading = False
        End If
        Me.Enabled = True

    End Sub

    Private Sub cmdNewChemical_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewChemical.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdNewChemical)
        lblDetailStatus.Update()

    End Sub

End Class
