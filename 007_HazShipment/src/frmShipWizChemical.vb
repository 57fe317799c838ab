' Lets the user pick one hazardous material for a shipment and set the package options that go
' with it. The caller fills the public fields (Sys, ValidShip, CustomerID, ModeDesc, HazMatID and
' the option flags) before showing the form. Form_Load builds the grid columns, copies the flags
' into the check boxes and loads the grid when HazMatID is already set. The grid is filled by
' FillGrid from a text search, from the modal search dialog in DisplaySearch, or in demo mode from
' the combo that FillCombo loads. Next writes the selection and check boxes back into the public
' fields and sets OK2Continue; Back sets BackOne; Cancel closes without setting either.
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports CyleNix

Public Class frmShipWizChemical

#Region "Variables"
    ''' <summary>
    ''' Supplies the hazmat database, settings, demo flag and security flags that every query in
    ''' this form uses.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Form_Load sets this to False, and only cmdNext_Click sets it to True, so the caller can read
    ''' it after the form closes to see whether a material was accepted.
    ''' </summary>
    Public OK2Continue As Boolean
    ''' <summary>
    ''' Only the Back button sets this, and nothing in this form clears it.
    ''' </summary>
    Public BackOne As Boolean
    ''' <summary>
    ''' Cell indexes into flxHazMat rows. They must match the order in which Form_Load adds the
    ''' columns: hidden ID, name, class, UN number, packing group.
    ''' </summary>
    Const pHAZMATID As Integer = 0
    Const pName As Integer = 1
    Const pCLASS As Integer = 2
    Const pUNNum As Integer = 3
    Const pPACKGROUP As Integer = 4
    Public CustomerID As String
    Public ModeDesc As String
    Public ValidShip As clsValidShip

    ''' <summary>
    ''' Both input and output: a positive value at load pre-fills the grid, and Next overwrites it
    ''' with the selected row's ID, or with 0 if no row is selected.
    ''' </summary>
    Public HazMatID As Long = 0
    ''' <summary>
    ''' These option flags go into the check boxes in Form_Load and come back from them in
    ''' cmdNext_Click, so their values survive a round trip through the form.
    ''' </summary>
    Public AddLTDQTYRadioActive As Boolean
    Public AddSolution As Boolean
    Public AddMixture As Boolean
    Public AddSample As Boolean
    Public HazardousWaste As Boolean
    Public HazardZone As String
    Public ShipMarine As Boolean
    Public AddExemptions As Boolean
    Public Shipping173_301 As Boolean
    Public NOS As Boolean
    Public PreApproval As Boolean
    Public ReverseLogistics As Boolean
    ''' <summary>
    ''' Holds the UN number of the first row from the last non-empty FillGrid result; cmdUNNum_Click
    ''' compares it with the text box to decide whether to search again.
    ''' </summary>
    Private m_strLastUNNum As String
#End Region
    Private Sub DisplaySearch()


        Dim tempForm As New frmSW(Sys)
        ' The form stays disabled while the modal search dialog is open and until the grid is
        ' refilled.
        Me.Enabled = False
        ' The global is cleared first, so a search that is closed without a choice leaves it at 0
        ' and the grid is left as it was.
        g_lngHazMatID = 0

        With tempForm
            ' The filter keeps rows of the current regulation type that have not expired, plus
            ' demo rows in demo mode. With RegType 1 and ModeNum 6 or 7 it drops rows whose
            ' UPSNone is set; in every other case it drops rows whose UPSOnly is set. A non-blank
            ' HazDataPath setting makes SQLDate use dialect 0 instead of Sys.DBType.
            .WhereClause = "HazMat.RegType = " & ValidShip.Shipment.RegType & IIf(Sys.g_blnDemo, " AND HazMat.ShowForDemo <> 0", "") & " AND " & _
                           "(Hazmat.ExpirationDate > " & SQLDate(IIf(Len(Trim(Sys.Value("HazDataPath"))) > 0, 0, Sys.DBType), Now, Nothing) & " or Hazmat.ExpirationDate Is Null)" & " AND " & _
                            IIf(ValidShip.Shipment.RegType = 1 And (ValidShip.Shipment.ModeNum = 7 Or ValidShip.Shipment.ModeNum = 6), " (HazMat.UPSNone = 0 OR Hazmat.UPSNone Is Null)", " (Hazmat.UPSOnly = 0 OR Hazmat.UPSOnly Is Null)")
            .Default2Search = True
            .TableNumber = 23
            .ShowDialog()
        End With
        tempForm.Dispose()
        tempForm = Nothing
        ' Only a positive ID from the dialog replaces the grid; DoEvents lets the grid repaint
        ' before the form is enabled again.
        If g_lngHazMatID > 0 Then
            FillGrid(g_lngHazMatID, "")
            System.Windows.Forms.Application.DoEvents()
        End If
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Called only in demo mode. Each item is four pipe-delimited fields that line up with Cols = 4
    ''' and the header, and its ItemData holds the HazMatID that cboUNNum_Change passes to FillGrid.
    ''' </summary>
    Private Sub FillCombo()
        Dim strSQL As String
        Dim rsTemp As Arrayset = Nothing

        With cboUNNum
            .FromLookup = True
            .Clear()
            .Cols = 4
            .ColDelim = "|"
            .ListBoxWidth = 350
            .ColWidth(0) = 213
            .ColAlignment(0) = ctlComboBox.ColAlignType.algCenter
            .ColWidth(1) = 37
            .ColAlignment(1) = ctlComboBox.ColAlignType.algCenter
            .ColWidth(2) = 63
            .ColAlignment(2) = ctlComboBox.ColAlignType.algCenter
            .ColWidth(3) = 20
            .ColAlignment(3) = ctlComboBox.ColAlignType.algCenter
            .HeaderText = "Material Full Name|Class|UN ID#|PG"
            .ValueCol = pHAZMATID

            strSQL = "SELECT HazmatID, MaterialFullName, Class, UNNum, PKGroup " & _
                        "FROM Hazmat " & _
                        "WHERE RegType = " & ValidShip.Shipment.RegType & " AND ShowForDemo <> 0 AND (ExpirationDate > " & _
                        SQLDate(Sys.DBType, Now, Nothing) & " OR ExpirationDate Is Null)"
            ' If the query fails or returns no rows, the combo stays empty after the Clear above.
            If Sys.objHazCommonDB.OpenArraySet(strSQL, rsTemp) Then
                If Not rsTemp.IsEmptySet Then
                    rsTemp.MoveFirst()
                    While Not rsTemp.EOF
                        .AddItem(rsTemp.DefField("MaterialFullName").Value(-1) & "|" & rsTemp.DefField("Class").Value(-1) & "|" & rsTemp.DefField("UNNum").Value(-1) & "|" & rsTemp.DefField("PKGroup").Value(-1))
                        .ItemData(.NewIndex) = rsTemp.DefField("HazMatID").Value(-1)
                        rsTemp.MoveNext()
                    End While
                End If
            End If


            .ValueCol = pHAZMATID
        End With

    End Sub

    ''' <summary>
    ''' Works in two modes. A positive ID looks up exactly that row. Otherwise the text is searched:
    ''' UNNum containing it anywhere, or MaterialFullName or Class starting with it, limited to rows
    ''' whose Flags are empty or equal the user's security flags. For input "12", a UNNum of
    ''' "xx12yy" matches, but a name only matches if it starts with "12".
    ''' </summary>
    Private Sub FillGrid(Optional ByVal v_lngHazMatID As Long = 0, Optional ByVal v_strUnNum As String = "")
        Dim rsTemp As Arrayset = Nothing
        Dim strSQL As String
        Dim newRow As DataGridViewRow = Nothing

        ' Both are reset on every call, so the 173 check box shows only when the current results
        ' qualify, and a query that fails or finds nothing leaves the grid empty.
        chk173_301.Visible = False
        flxHazMat.Rows.Clear()
        If v_lngHazMatID > 0 Then
            '------------------------------------------------------------------------
            strSQL = "SELECT HazMatID, UNNum, MaterialFullName, Class, PkGroup, Exceptions FROM HazMat " & _
                    "WHERE RegType = " & ValidShip.Shipment.RegType & " AND HazMatID = " & v_lngHazMatID & _
                        IIf(Sys.g_blnDemo, " AND HazMat.ShowForDemo <> 0", "") & " AND " & _
                        "(ExpirationDate > " & SQLDate(IIf(Len(Trim(Sys.Value("HazDataPath"))) > 0, 0, Sys.DBType), Now, Nothing) & " or ExpirationDate Is Null) " & _
                    "ORDER BY UnNum, PkGroup, MaterialFullName"

        Else

            strSQL = "SELECT HazMatID, UNNum, MaterialFullName, Class, PkGroup, Exceptions FROM HazMat " & _
                    "WHERE RegType = " & ValidShip.Shipment.RegType & " AND " & _
                        "(UNNum Like '%" & ApConv(v_strUnNum) & "%' OR MaterialFullName Like '" & ApConv(v_strUnNum) & "%' OR " & _
                        "Class Like '" & ApConv(v_strUnNum) & "%') " & IIf(Sys.g_blnDemo, " AND HazMat.ShowForDemo <> 0", "") & " AND " & _
                            "(ExpirationDate > " & SQLDate(IIf(Len(Trim(Sys.Value("HazDataPath"))) > 0, 0, Sys.DBType), Now, Nothing) & " or ExpirationDate Is Null) AND " & _
                            "(Flags Is Null OR Flags = '' OR Flags = '" & Sys.objSecurity.Flags & "') " & _
                    "ORDER BY MaterialFullName, PKGroup"
        End If

        If Sys.objHazCommonDB.OpenArraySet(strSQL, rsTemp) Then
            With rsTemp
                If Not rsTemp.IsEmptySet Then
                    ' The text box is overwritten with the first record's UN number. cmdNext_Click
                    ' then compares it with row 0 to tell whether the user has typed since this
                    ' search.
                    txtUNNum.Text = rsTemp.DefField("UNNum").Value(-1)
                    m_strLastUNNum = rsTemp.DefField("UNNum").Value(-1)
                    rsTemp.MoveFirst()
                    Do Until rsTemp.EOF = True
                        newRow = New DataGridViewRow
                        newRow.CreateCells(flxHazMat)
                        flxHazMat.Rows.Add(newRow)
                        ' The row is fetched back from the grid after Add, so the cell writes land
                        ' on the row the grid holds.
                        newRow = flxHazMat.Rows(flxHazMat.Rows.Count - 1)

                        newRow.Cells(pHAZMATID).Value = rsTemp.DefField("HazMatID").Value(-1)
                        newRow.Cells(pName).Value = rsTemp.DefField("MaterialFullName").Value(-1)
                        newRow.Cells(pCLASS).Value = rsTemp.DefField("Class").Value(-1)
                        newRow.Cells(pUNNum).Value = rsTemp.DefField("UNNum").Value(-1)
                        newRow.Cells(pPACKGROUP).Value = rsTemp.DefField("PKGroup").Value(-1)
                        ' The check box appears if any row of a RegType 1 search has the exception
                        ' "173.306".
                        If ValidShip.Shipment.RegType = 1 And rsTemp.DefField("Exceptions").Value(-1) = "173.306" Then chk173_301.Visible = True
                        rsTemp.MoveNext()
                    Loop
                    ' Selecting row 0 means Next has a SelectedRows entry to read the HazMatID
                    ' from.
                    flxHazMat.Rows(0).Selected = True
                End If
            End With
        End If
        ' Moving focus to the grid lets Enter go straight to Next through flxHazMat_KeyDown.
        If flxHazMat.Visible = True And flxHazMat.Enabled = True Then flxHazMat.Focus()
    End Sub

    Private Sub cboUNNum_Change(ByVal Uniqueid As Object) Handles cboUNNum.DropDownChange
        ' ListIndex is -1 when no combo item is chosen.
        If cboUNNum.ListIndex > -1 Then
            FillGrid(cboUNNum.ItemData(cboUNNum.ListIndex), "")
        End If
    End Sub

    ''' <summary>
    ''' Each GotFocus handler copies the control's tooltip into the status line, and Update
    ''' repaints it at once without handling other messages, so the click that gave the focus still arrives.
    ''' </summary>
    Private Sub cboUNNum_GotFocus(ByVal Uniqueid As Object) Handles cboUNNum.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboUNNum)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkAddExemptions_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddExemptions.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkAddExemptions)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkAddMixture_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddMixture.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkAddMixture)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkAddSolution_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddSolution.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkAddSolution)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkAddSample_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddSample.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkAddSample)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkAddLTDQTYRadioActive_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddLTDQTYRadioActive.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkAddLTDQTYRadioActive)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkHazardousWaste_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHazardousWaste.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkHazardousWaste)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkShipMarine_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShipMarine.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkShipMarine)
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        BackOne = True
        Me.Close()
    End Sub
    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
        ' The buttons blank the status line instead of showing a tooltip.
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim intAns As Integer

        ' Closing here leaves OK2Continue False, as Form_Load set it, so the caller sees no
        ' selection.
        intAns = MsgBox("Are you Sure You Want to Cancel This Package!", vbYesNo Or vbQuestion, "Cancel Package")
        If intAns = vbYes Then
            Me.Close()
        End If
    End Sub
    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Each regulation type opens its own help topic, except that types 3 and 4 share one; any
        ' other type shows no help.
        If ValidShip.Shipment.RegType = 1 Then 'DOT
            ShowHelp(Me, ToolTip1, "1051", False, False)
        ElseIf ValidShip.Shipment.RegType = 2 Then 'IATA
            ShowHelp(Me, ToolTip1, "1050", False, False)
        ElseIf ValidShip.Shipment.RegType = 3 Then 'IMO
            ShowHelp(Me, ToolTip1, "1060", False, False)
        ElseIf ValidShip.Shipment.RegType = 4 Then 'EC
            ShowHelp(Me, ToolTip1, "1060", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Next works in two stages. If the grid is empty, or the first row's UN number no longer
    ''' equals the text box (the user typed after the last search), it searches with the text and
    ''' stays open. Only when the text still matches does it accept the selection and close.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim rsTemp As Arrayset = Nothing

        If flxHazMat.Rows.Count = 0 Then
            If Len(txtUNNum.Text) > 0 Then
                FillGrid(0, txtUNNum.Text)
            End If
            Exit Sub
        End If
        ' Only the grid value is upper-cased before the comparison; the text box text is compared
        ' as it stands.
        If UCase(CC(flxHazMat.Rows(0).Cells(pUNNum).Value)) <> txtUNNum.Text Then
            If Len(txtUNNum.Text) > 0 Then
                FillGrid(0, txtUNNum.Text)
            End If
        Else
            OK2Continue = True
            HazMatID = 0
            If flxHazMat.SelectedRows.Count >= 1 Then
                HazMatID = flxHazMat.SelectedRows(0).Cells(pHAZMATID).Value
            End If
            AddLTDQTYRadioActive = chkAddLTDQTYRadioActive.Checked
            AddSolution = chkAddSolution.Checked
            AddMixture = chkAddMixture.Checked
            ShipMarine = chkShipMarine.Checked
            AddSample = chkAddSample.Checked
            Shipping173_301 = chk173_301.Checked
            PreApproval = chkPreApproval.Checked
            ReverseLogistics = chkReverseLogistics.Checked
            HazardousWaste = chkHazardousWaste.Checked
            ' NOS is read back only when NOSHazmatID is false, which is the same case in which
            ' Form_Load makes chkNOS visible.
            If Not ValidShip.Chemical.NOSHazmatID Then NOS = chkNOS.Checked
            ' The waste warning only informs the user; the form still closes with OK2Continue
            ' True.
            If HazardousWaste Then
                MsgBox("Most carriers do not accept Waste material.  Please check the individual carrier you have selected to make sure they will accept packages containing Waste materials.")
            End If
            AddExemptions = chkAddExemptions.Checked
            Me.Close()
        End If
    End Sub
    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    ''' <summary>
    ''' Re-searches when the grid is empty and text is present, or when the text differs, ignoring
    ''' case, from the last search; a changed text forces intRows to 1, which opens the dialog. For
    ''' example, with an empty grid and "abc" finding two rows, intRows stays 0, the grid has 2 rows
    ''' and no dialog opens. With an empty grid and blank text, no search runs and the dialog opens.
    ''' </summary>
    Private Sub cmdUNNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUNNum.Click
        Dim tempForm As New frmSW(Sys)
        Dim intRows As Integer

        intRows = flxHazMat.Rows.Count
        If Len(Trim(txtUNNum.Text)) > 0 And intRows < 1 Then
            FillGrid(0, txtUNNum.Text)
        ElseIf UCase(m_strLastUNNum) <> UCase(txtUNNum.Text) Then
            intRows = 1
            FillGrid(0, txtUNNum.Text)
        End If
        If intRows = 0 And flxHazMat.Rows.Count = 0 Then
            DisplaySearch()
        ElseIf intRows >= 1 Then
            DisplaySearch()
        End If
    End Sub
    Private Sub cmdUNNum_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUNNum.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdUNNum)
        lblDetailStatus.Update()
    End Sub
    Private Sub flxHazMat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxHazMat.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(flxHazMat)
        lblDetailStatus.Update()
    End Sub
    ''' <summary>
    ''' The width is raised to at least MinimumWidth, so the hidden ID column asked for at 0 gets
    ''' the minimum width. AutoSizeMode None keeps the widths fixed.
    ''' </summary>
    Private Function AddColumn(ByVal v_strTitle As String,
                       ByVal v_lngWidth As Long,
                       Optional ByVal v_intAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter) As DataGridViewColumn

        Dim NewColumn As New DataGridViewColumn
        NewColumn.HeaderText = v_strTitle
        NewColumn.Width = Math.Max(v_lngWidth, NewColumn.MinimumWidth)
        NewColumn.CellTemplate = New DataGridViewTextBoxCell()
        NewColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        NewColumn.DefaultCellStyle.Alignment = v_intAlign
        Return NewColumn
    End Function
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OK2Continue = False
        m_strLastUNNum = ""

        ' The regulation description is added to the designer title, so it should be done only
        ' once per load.
        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        _lblLabel_0.Text = IIf(ValidShip.Shipment.RegType = 1, "UN/NA", "UN/ID#") & " or PSN or Class"

        lblModeDesc.Text = ModeDesc

        lblCustomerID.Text = CustomerID

        Dim NewColumn As DataGridViewColumn

        ' The hidden first column holds the HazMatID at index pHAZMATID; the columns must exist
        ' before any FillGrid call writes cells.
        NewColumn = AddColumn("", 0, DataGridViewContentAlignment.MiddleCenter)
        NewColumn.Visible = False
        flxHazMat.Columns.Add(NewColumn)

        flxHazMat.Columns.Add(AddColumn("Material Full Name", 380, DataGridViewContentAlignment.MiddleLeft))

        flxHazMat.Columns.Add(AddColumn("Class", 37, DataGridViewContentAlignment.MiddleCenter))
        flxHazMat.Columns.Add(AddColumn("UN ID#", 63, DataGridViewContentAlignment.MiddleCenter))
        flxHazMat.Columns.Add(AddColumn("PG", 25, DataGridViewContentAlignment.MiddleCenter))

        If HazMatID > 0 Then
            FillGrid(HazMatID, "")
        End If
        ' The check boxes are set after FillGrid, which may have just made chk173_301 visible for
        ' the loaded material.
        chkAddLTDQTYRadioActive.Checked = AddLTDQTYRadioActive
        chkAddSolution.Checked = AddSolution
        chkAddMixture.Checked = AddMixture
        chkAddSample.Checked = AddSample
        chkShipMarine.Checked = ShipMarine
        chkHazardousWaste.Checked = HazardousWaste
        chkAddExemptions.Checked = AddExemptions
        chk173_301.Checked = Shipping173_301
        chkPreApproval.Checked = PreApproval
        chkPreApproval.Visible = ValidShip.Chemical.ShowPreApproval()
        chkReverseLogistics.Checked = ReverseLogistics
        chkReverseLogistics.Visible = ValidShip.Chemical.ShowReverseLogistics()

        ' Limited-quantity/radioactive is hidden for IATA, while exemptions are shown only for
        ' IATA.
        chkAddLTDQTYRadioActive.Visible = (Not ValidShip.Shipment.RegType = 2) 'IATA

        If ValidShip.Shipment.RegType = 2 Then chkShipMarine.Text = "Is this an Environmentally Hazardous Substances for Aquatic or Marine pollutants?" 'IATA
        chkNOS.Visible = False
        If Not ValidShip.Chemical.NOSHazmatID Then
            chkNOS.Visible = True
            chkNOS.Checked = NOS
        End If


        chkAddExemptions.Visible = (ValidShip.Shipment.RegType = 2) 'IATA

        ' Demo mode swaps the free-text search and its button for the pre-loaded combo.
        cboUNNum.Visible = Sys.g_blnDemo
        cmdUNNum.Visible = Not Sys.g_blnDemo
        txtUNNum.Visible = Not Sys.g_blnDemo
        lblDemo.Visible = Sys.g_blnDemo

        '------------------------------------------------------------------------
        If Sys.g_blnDemo Then
            FillCombo()
        End If
    End Sub

    Private Sub txtUNNum_GotFocus(ByVal UniqueID As Object) Handles txtUNNum.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtUNNum)
        lblDetailStatus.Update()
    End Sub
    Private Sub flxHazMat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxHazMat.KeyDown
        ' Handled stops the grid's own Enter handling (moving to the next row), so the current row
        ' is the one Next reads.
        If e.KeyData = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmdNext_Click(sender, e)
        End If
    End Sub

    Private Sub chk173_301_GotFocus(sender As Object, e As EventArgs) Handles chk173_301.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chk173_301)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkNOS_GotFocus(sender As Object, e As EventArgs) Handles chkNOS.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkNOS)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkPreApproval_GotFocus(sender As Object, e As EventArgs) Handles chkPreApproval.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkPreApproval)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkReverseLogistics_GotFocus(sender As Object, e As EventArgs) Handles chkReverseLogistics.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkReverseLogistics)
        lblDetailStatus.Update()
    End Sub
End Class
