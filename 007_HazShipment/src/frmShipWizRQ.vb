''' <summary>
''' A wizard step that sets a chemical's shipping name and decides whether it carries an "RQ"
''' marker. On load it copies values from ValidShip into labels, lists the saved technical names for
''' the company and UN number in cboShortName, and configures three RQTable lookup rows plus a
''' marine pollutant lookup. The user either picks a saved name, which locks the rows, or fills rows
''' with a description and weight and presses Transfer. Transfer joins the names into txtBuildRQ,
''' sums the RQ weights and shows lblRQ when a weight reaches its threshold. lkpDesc_Change fills
''' m_arrRQDesc and the _txtRQWeight_ boxes, which cmdTransfer_Click reads back. Next writes the
''' name and lblRQ state into ValidShip and sets OK2Continue, Back sets BackOne, and Cancel closes
''' with neither set.
''' </summary>
Public Class frmShipWizRQ
    ''' <summary>
    ''' Must be assigned before the form loads: it supplies the database type, both database
    ''' connections and the company ID used by FillDescriptions, Form_Load and lkpDesc_Change.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Reset to False in Form_Load and set True only by cmdNext, so any other way of closing leaves
    ''' it False.
    ''' </summary>
    Public OK2Continue As Boolean
    Public BackOne As Boolean
    ''' <summary>
    ''' Must be set before load; read by Form_Load, and its Chemical RQValue, ProperName and RQ are
    ''' written by cmdTransfer and cmdNext.
    ''' </summary>
    Public ValidShip As clsValidShip
    Public SaveTechnicalName As Boolean
    ''' <summary>
    ''' Only has an effect if set before load, when Form_Load hides Cancel and Back.
    ''' </summary>
    Public ScreenOnly As Boolean

    ''' <summary>
    ''' Slots 0 to 2 hold the RQTable name found for lookup rows 1 to 3; a non-blank slot is what
    ''' makes cmdTransfer count that row.
    ''' </summary>
    Private m_arrRQDesc(2) As String

    Private Sub FillDescriptions()

        Dim arrDetails(,) As Object

        ' Three rows of 15 columns, of which only columns 0 to 8 are filled; rows 0 to 2 define
        ' the TechnicalName, RQValue and RQID columns, and the other values are passed to the
        ' lookup control as they stand.
        ReDim arrDetails(2, 14)

        'Assign array definitions:
        arrDetails(0, 0) = "TechnicalName"
        arrDetails(0, 1) = 217
        arrDetails(0, 2) = "Technical Name"
        arrDetails(0, 3) = "C"
        arrDetails(0, 4) = "N"
        arrDetails(0, 5) = "N"
        arrDetails(0, 6) = "N"
        arrDetails(0, 7) = Nothing
        arrDetails(0, 8) = "N"

        arrDetails(1, 0) = "RQValue"
        arrDetails(1, 1) = 45
        arrDetails(1, 2) = "Value"
        arrDetails(1, 3) = "N"
        arrDetails(1, 4) = "N"
        arrDetails(1, 5) = "N"
        arrDetails(1, 6) = "N"
        arrDetails(1, 7) = Nothing
        arrDetails(1, 8) = "N"

        arrDetails(2, 0) = "RQID"
        arrDetails(2, 1) = 1
        arrDetails(2, 2) = "RQ"
        arrDetails(2, 3) = "N"
        arrDetails(2, 4) = "N"
        arrDetails(2, 5) = "Y"
        arrDetails(2, 6) = "N"
        arrDetails(2, 7) = Nothing
        arrDetails(2, 8) = "N"

        Dim i As Integer
        ' Controls are found by name inside fraTechName, so renaming a lookup or moving it out of
        ' that frame makes Controls return Nothing and the With block throw a
        ' NullReferenceException.
        For i = 1 To 3
            With CType(fraTechName.Controls("_lkpDesc_" & i), IxvaRio.ctlLookup)
                .arrDefinitions = arrDetails
                .intDBType = Sys.DBType
                .FieldType = "C"
                .WildChar = "%"
                .objCommonDB = Sys.objHazCommonDB
                .TableName = "RQTable"
            End With
        Next i

        'Marine Pollutants
        ReDim arrDetails(0, 14)

        'Assign array definitions:
        arrDetails(0, 0) = "Pollutant"
        arrDetails(0, 1) = 217
        arrDetails(0, 2) = "Marine Pollutant"
        arrDetails(0, 3) = "C"
        arrDetails(0, 4) = "N"
        arrDetails(0, 5) = "Y"
        arrDetails(0, 6) = "N"
        arrDetails(0, 7) = Nothing
        arrDetails(0, 8) = "N"

        With txtMarinePollutant
            .arrDefinitions = arrDetails
            .intDBType = Sys.DBType
            .FieldType = "C"
            .WildChar = "%"
            .objCommonDB = Sys.objHazCommonDB
            .TableName = "MarinePollutants"
        End With

    End Sub

    ''' <summary>
    ''' A saved name replaces whatever Transfer built and locks all rows until Clear re-enables
    ''' them.
    ''' </summary>
    Private Sub cboShortName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboShortName.SelectedIndexChanged
        'If nothing is selected then don't update the records.
        If IsNothing(cboShortName.SelectedItem) Then Exit Sub

        Dim objItem As clsListBoxItem

        objItem = cboShortName.SelectedItem

        txtBuildRQ.Text = objItem.Text

        ' A blank name is still copied, but it leaves the rows editable and lblRQ untouched.
        If Len(Trim(txtBuildRQ.Text)) > 0 Then
            ' Tag holds the RQ column loaded in Form_Load, so only a stored value of exactly "RQ"
            ' shows the label.
            lblRQ.Visible = (objItem.Tag = "RQ")
            _lkpDesc_1.Enabled = False
            _txtWeight_1.Enabled = False
            _cboWeightType_1.Enabled = False
            _lkpDesc_2.Enabled = False
            _txtWeight_2.Enabled = False
            _cboWeightType_2.Enabled = False
            _lkpDesc_3.Enabled = False
            _txtWeight_3.Enabled = False
            _cboWeightType_3.Enabled = False
            txtMarinePollutant.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Update repaints the status label with the control's tool tip before focus handling
    ''' goes on, without handling other messages.
    ''' </summary>
    Private Sub cboShortName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboShortName.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cboShortName)
        lblDetailStatus.Update()
    End Sub

    Private Sub chkSaveName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveName.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(chkSaveName)
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' ValidShip is not touched, so the previous step sees the data as it was.
        BackOne = True
        Me.Close()
    End Sub

    Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closing here leaves OK2Continue and BackOne as they were, which tells cancelling apart
        ' from Next and Back.
        If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, _
               "Cancel Package") = MsgBoxResult.Yes Then Me.Close()
    End Sub

    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        'Clear all the values on the screen
        'so that the user can now make a new
        'selection:

        chkSaveName.Checked = False

        ' Setting -1 raises SelectedIndexChanged, but cboShortName_Click exits at once because
        ' SelectedItem is Nothing, so it does not lock the rows again.
        cboShortName.SelectedIndex = -1
        _lkpDesc_1.Enabled = True
        _lkpDesc_1.Value = 0
        _txtWeight_1.Enabled = True
        _cboWeightType_1.Enabled = True
        _txtWeight_1.Value = 0

        _lkpDesc_2.Enabled = True
        _lkpDesc_2.Value = 0
        _txtWeight_2.Enabled = True
        _cboWeightType_2.Enabled = True
        _txtWeight_2.Value = 0

        _lkpDesc_3.Enabled = True
        _lkpDesc_3.Value = 0
        _txtWeight_3.Enabled = True
        _cboWeightType_3.Enabled = True
        _txtWeight_3.Value = 0

        txtMarinePollutant.Enabled = True
        txtMarinePollutant.Value = 0

        ' The slots are emptied here directly, so a later Transfer finds no earlier descriptions
        ' whether or not resetting the lookup values raises Change.
        m_arrRQDesc(0) = ""
        m_arrRQDesc(1) = ""
        m_arrRQDesc(2) = ""

        lblRQ.Visible = False

        txtBuildRQ.Text = ""
        _lkpDesc_1.Focus()

    End Sub

    Private Sub cmdClear_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdClear)
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ShowHelp(Me, ToolTip1, "1058")
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        'Assign the new name to the ValidShip object:
        ValidShip.Chemical.ProperName = txtBuildRQ.Text
        ' lblRQ visibility carries the RQ decision from Form_Load, cboShortName_Click or
        ' cmdTransfer_Click through to here.
        ValidShip.Chemical.RQ = IIf(lblRQ.Visible, "RQ", "")

        SaveTechnicalName = chkSaveName.Checked
        OK2Continue = True
        Me.Close()
    End Sub

    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = ""
        lblDetailStatus.Update()
    End Sub

    Private Sub cmdTransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTransfer.Click
        Dim i As Integer
        Dim lkpDesc As IxvaRio.ctlLookup
        Dim txtWeight As CyleNix.ctlDoubleBox
        Dim txtRQWeight As CyleNix.ctlDoubleBox
        Dim cboWeightType As System.Windows.Forms.ComboBox

        txtBuildRQ.Text = ""
        ' Reset first so that pressing Transfer again does not add to the previous total.
        ValidShip.Chemical.RQValue = 0
        For i = 1 To 3
            lkpDesc = CType(fraTechName.Controls("_lkpDesc_" & i), IxvaRio.ctlLookup)
            txtWeight = CType(fraTechName.Controls("_txtWeight_" & i), CyleNix.ctlDoubleBox)
            txtRQWeight = CType(fraTechName.Controls("_txtRQWeight_" & i), CyleNix.ctlDoubleBox)
            ' A row with a selected description but no positive weight stops the transfer; RQValue
            ' keeps whatever earlier rows already added.
            If NC(lkpDesc.Value) > 0 And txtWeight.Value <= 0 Then
                MsgBox("Weight of individual Substance must be entered", MsgBoxStyle.Exclamation, "Haz-Shippper")
                lkpDesc.Focus()
                txtBuildRQ.Text = ""
                Exit Sub
            End If
            ' For example, rows 1 and 3 with names A and C and row 2 empty produce "A,C", and
            ' RQValue becomes the sum of the two RQ weights.
            If Len(Trim(m_arrRQDesc(i - 1))) > 0 Then
                ValidShip.Chemical.RQValue = ValidShip.Chemical.RQValue + txtRQWeight.Value
                If Len(Trim(txtBuildRQ.Text)) > 0 Then
                    txtBuildRQ.Text = txtBuildRQ.Text & "," & m_arrRQDesc(i - 1)
                Else
                    txtBuildRQ.Text = m_arrRQDesc(i - 1)
                End If

            End If

        Next i
        'Assing Marine Pollutants
        If txtMarinePollutant.Visible Then
            If Len(Trim(txtMarinePollutant.Text)) > 0 Then
                If Len(Trim(txtBuildRQ.Text)) > 0 Then
                    txtBuildRQ.Text = txtBuildRQ.Text & "," & txtMarinePollutant.Text
                Else
                    txtBuildRQ.Text = txtMarinePollutant.Text
                End If
            End If
        End If

        ' The second pass locks every row and decides the RQ label, and runs only when some text
        ' was built.
        If Len(Trim(txtBuildRQ.Text)) > 0 Then
            ' Cleared first so the label reflects only this transfer; any qualifying row sets it
            ' again, and none clears it.
            lblRQ.Visible = False
            For i = 1 To 3
                lkpDesc = CType(fraTechName.Controls("_lkpDesc_" & i), IxvaRio.ctlLookup)
                txtWeight = CType(fraTechName.Controls("_txtWeight_" & i), CyleNix.ctlDoubleBox)
                txtRQWeight = CType(fraTechName.Controls("_txtRQWeight_" & i), CyleNix.ctlDoubleBox)
                cboWeightType = CType(fraTechName.Controls("_cboWeightType_" & i), System.Windows.Forms.ComboBox)

                lkpDesc.Enabled = False
                txtWeight.Enabled = False
                cboWeightType.Enabled = False
                Dim dblWeight As Double
                dblWeight = txtWeight.Value
                ' Kilograms are converted with the factor 2.205 (kilograms to pounds) before the
                ' comparison; for example, 50 kg becomes 110.25 and meets a threshold of 100.
                If cboWeightType.Text = "kg" Then dblWeight = dblWeight * 2.205
                ' Rows without a description never set RQ, and international shipments never get
                ' it whatever the weights.
                If dblWeight >= txtRQWeight.Value And Len(m_arrRQDesc(i - 1)) > 0 And Not ValidShip.Shipment.International Then
                    lblRQ.Visible = True
                End If

            Next i
            txtMarinePollutant.Enabled = False
        Else
            ' With nothing built, the rows stay enabled so the user can keep selecting.
            MsgBox("Please Select a Description!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If
    End Sub

    Private Sub cmdTransfer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTransfer.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdTransfer)
        lblDetailStatus.Update()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objItem As clsListBoxItem
        Dim arr As CommonDBLayer.Arrayset = Nothing

        ' Cleared on every load so that only cmdNext can report success.
        OK2Continue = False
        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"
        lblUNNum.Text = ValidShip.Chemical.UNNum
        lblMaterial.Text = ValidShip.Chemical.Material

        lblClass.Text = HazShipperCommonAll.BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)

        lblPkGroup.Text = ValidShip.Chemical.PKGroup

        lblModeDesc.Text = ValidShip.Shipment.ModeDesc
        lblCustomerID.Text = ValidShip.Shipment.CustomerID

        txtBuildRQ.Text = ValidShip.Chemical.ProperName
        ' Starting from the stored RQ means that pressing Next without changes keeps the previous
        ' marker.
        lblRQ.Visible = (ValidShip.Chemical.RQ = "RQ")
        _lkpDesc_1.NoWarningMsg = True
        _lkpDesc_2.NoWarningMsg = True
        _lkpDesc_3.NoWarningMsg = True
        txtMarinePollutant.NoWarningMsg = True

        ' Must run after Sys is set, because it passes Sys connections into the lookups.
        FillDescriptions()

        ' Index 0 is the default weight unit; cmdTransfer converts only when the text is "kg".
        _cboWeightType_1.SelectedIndex = 0
        _cboWeightType_2.SelectedIndex = 0
        _cboWeightType_3.SelectedIndex = 0

        Dim strSQL As String

        ' Single quotes in the company ID and UN number are doubled so each value stays inside its
        ' SQL string literal.
        strSQL = _
        "SELECT TechNamesID, TechnicalName, RQ" & _
        " FROM TechnicalNames" & _
        " WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'" & _
        " AND UNNum = '" & Replace(ValidShip.Chemical.UNNum, "'", "''") & "'" & _
        " ORDER BY TechnicalName"

        ' If the query fails to open, the combo keeps its existing items and no names are offered.
        If Sys.objCommonDB.OpenArraySet(strSQL, arr) Then
            With arr
                cboShortName.Items.Clear()

                If Not .IsEmptySet Then
                    .MoveFirst()

                    Do While Not .EOF
                        objItem = New clsListBoxItem
                        objItem.Text = .DefField("TechnicalName").Value
                        objItem.Value = .DefField("TechNamesID").Value
                        objItem.Tag = .DefField("RQ").Value
                        cboShortName.Items.Add(objItem)
                        .MoveNext()
                    Loop
                End If

            End With

        End If

        If ScreenOnly Then
            cmdCancel.Visible = False
            cmdBack.Visible = False
        End If

        ' The Transfer button and RQ label move up into the pollutant's place, and the frame and
        ' memo shrink and move by the pollutant box's height.
        If Not ValidShip.Chemical.ShipMarine Then
            txtMarinePollutant.Visible = False
            lblMarinePollutant.Visible = False
            cmdTransfer.Top = txtMarinePollutant.Top
            lblRQ.Top = cmdTransfer.Top + 5
            fraTechName.Height = fraTechName.Height - txtMarinePollutant.Height
            fraMemo.Top = fraMemo.Top - txtMarinePollutant.Height
        End If

        'Set field to non-haz specific names.
        If ValidShip.Chemical.UNNum = "NONHAZ" Then
            fraTechName.Visible = False
            fraMemo.Top = fraTechName.Top + 13
            lblShortName.Text = "Select Non-Haz Name"
            lblDescription.Text = "Enter Non-Hazardous Product Description"
        End If

        ' A RegType of 4 hides the RQ rows the same way, without changing the captions.
        If ValidShip.Shipment.RegType = 4 Then
            fraTechName.Visible = False
            fraMemo.Top = fraTechName.Top + 13
        End If

    End Sub


    Private Sub _lkpDesc_1_Change(ByVal UniqueID As Object) Handles _lkpDesc_1.Change
        lkpDesc_Change(1)
    End Sub

    Private Sub _lkpDesc_2_Change(ByVal UniqueID As Object) Handles _lkpDesc_2.Change
        lkpDesc_Change(2)
    End Sub

    Private Sub _lkpDesc_3_Change(ByVal UniqueID As Object) Handles _lkpDesc_3.Change
        lkpDesc_Change(3)
    End Sub

    ''' <summary>
    ''' Looks up the chosen RQID in RQTable and stores its name in slot Index - 1 and its RQValue as
    ''' the row's threshold in _txtRQWeight_Index, which cmdTransfer sums and compares against.
    ''' </summary>
    Private Sub lkpDesc_Change(ByVal Index As Integer)
        Dim arr As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        Dim lkpDesc As IxvaRio.ctlLookup
        Dim txtWeight As CyleNix.ctlDoubleBox

        lkpDesc = CType(fraTechName.Controls("_lkpDesc_" & Index), IxvaRio.ctlLookup)
        ' Despite the variable name, this is the RQ threshold box, not the weight the user
        ' entered.
        txtWeight = CType(fraTechName.Controls("_txtRQWeight_" & Index), CyleNix.ctlDoubleBox)

        If NC(lkpDesc.Value) > 0 Then
            strSQL = "SELECT TechnicalName, RQValue" & _
               " FROM RQTable" & _
               " WHERE RQID = " & NC(lkpDesc.Value)

            ' If the query fails or finds no row, the slot and threshold keep their earlier
            ' values.
            If Sys.objHazCommonDB.OpenArraySet(strSQL, arr) Then
                With arr
                    If Not .IsEmptySet Then
                        ' Slot Index - 1 holds the name for lookup row Index. It keeps the last
                        ' name found until the lookup is cleared or cmdClear empties it.
                        m_arrRQDesc(Index - 1) = .DefField("TechnicalName").Value
                        txtWeight.Value = .DefField("RQValue").Value
                    End If
                End With
            End If

        Else
            ' A cleared lookup empties its slot, so Transfer skips that row.
            m_arrRQDesc(Index - 1) = ""
        End If

    End Sub

    Private Sub _lkpDesc_1_GotFocus(ByVal UniqueID As Object) Handles _lkpDesc_1.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_lkpDesc_1)
        lblDetailStatus.Update()
    End Sub

    Private Sub _lkpDesc_2_GotFocus(ByVal UniqueID As Object) Handles _lkpDesc_2.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_lkpDesc_2)
        lblDetailStatus.Update()
    End Sub

    Private Sub _lkpDesc_3_GotFocus(ByVal UniqueID As Object) Handles _lkpDesc_3.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_lkpDesc_3)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtBuildRQ_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuildRQ.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtBuildRQ)
        lblDetailStatus.Update()
    End Sub

    Private Sub _txtWeight_1_GotFocus(ByVal UniqueID As Object) Handles _txtWeight_1.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_txtWeight_1)
        lblDetailStatus.Update()
    End Sub

    Private Sub _txtWeight_2_GotFocus(ByVal UniqueID As Object) Handles _txtWeight_2.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_txtWeight_2)
        lblDetailStatus.Update()
    End Sub

    Private Sub _txtWeight_3_GotFocus(ByVal UniqueID As Object) Handles _txtWeight_3.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(_txtWeight_3)
        lblDetailStatus.Update()
    End Sub

    Private Sub txtMarinePollutant_GotFocus(ByVal UniqueID As Object) Handles txtMarinePollutant.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(txtMarinePollutant)
        lblDetailStatus.Update()
    End Sub

End Class
