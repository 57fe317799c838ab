' Runs one step of a shipment wizard, letting the user choose a template, customer and transport
' mode and fill in reference fields for the shipment held in ValidShip. Load fills the controls
' from ValidShip.Shipment, falls back to company default modes and applies any template already on
' the shipment. Next writes the edited values back and closes. The caller reads OK2Continue and
' BackOne after the form closes to see how it was left. The template ID, mode notes and the combo
' contents are shared by the Load, Next, template and mode-change handlers.
Imports CyraFen
Partial Class frmShipWizMain
	''' <summary>
	''' The caller must set Sys and ValidShip before showing the form, because Load reads both
	''' without checks.
	''' </summary>
	Public Sys As CommonSystem.clsSystem
	''' <summary>
	''' Only the committing branch of Next sets this to True; Cancel and Back leave it False.
	''' </summary>
	Public OK2Continue As Boolean
	Public BackOne As Boolean
	Public ValidShip As clsValidShip
	Public DefaultModeID As Long
	''' <summary>
	''' Zero means no template. It is set from the shipment on load or by FillTemplateName, and read
	''' by DefaultsForTemplate.
	''' </summary>
	Private m_lngTemplateID As Long
	''' <summary>
	''' Holds the notes of the selected mode so cmdModeNotes can show them later without another
	''' query.
	''' </summary>
	Private m_strModeNotes As String
	Private Sub cboModeID_Change(ByVal Uniqueid As Object) Handles cboModeID.DropDownChange

		Dim rsTemp As CommonDBLayer.Arrayset
		Dim strSQL As String

		'8/7/06
		m_strModeNotes = ""
		' Clearing first means a mode with no notes, or no selection at all, leaves no stale notes
		' or visible button.
		cmdModeNotes.Visible = False

		If cboModeID.ListIndex >= 0 Then
			strSQL = "SELECT Notes FROM Modes WHERE ModeID = " & cboModeID.ItemData(cboModeID.ListIndex)

			If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
				If Not rsTemp.IsEmptySet Then
					m_strModeNotes = rsTemp.DefField("Notes").Value(-1)

					' Notes made only of spaces keep the button hidden.
					If Len(Trim(m_strModeNotes)) > 0 Then
						cmdModeNotes.Visible = True
					End If
				End If
			End If
		End If

		System.Windows.Forms.Application.DoEvents()
	End Sub

	Private Sub cboModeID_GotFocus(ByVal Uniqueid As Object) Handles cboModeID.GotFocus
		' Each GotFocus handler copies the control's tooltip into the status label; Update
		' repaints it at once.
		lblDetailStatus.Text = ToolTip1.GetToolTip(cboModeID) '8/16/06
		lblDetailStatus.Update()
	End Sub

	Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click
		BackOne = True
		Close()
	End Sub

	Private Sub cmdBack_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.GotFocus
		lblDetailStatus.Text = "" '8/16/06
		lblDetailStatus.Update()
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		' Closing here sets neither flag, so the caller sees both OK2Continue and BackOne as
		' False.
		If MsgBox("Are you Sure You Want to Cancel This Package!", vbQuestion + vbYesNo, "Cancel Package") = vbYes Then Close()
	End Sub

    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = "" '8/16/06
        lblDetailStatus.Update()
    End Sub
	Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
		HelpFile.ShowHelp((Me), ToolTip1, "1053", False, False)
	End Sub
	Private Sub cmdModeNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModeNotes.Click

		'8/7/06

		MsgBox(m_strModeNotes, MsgBoxStyle.Information, "Transport Mode Notes")

	End Sub

	Private Sub cmdModeNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdModeNotes.GotFocus

		'8/7/06
		lblDetailStatus.Text = ToolTip1.GetToolTip(cmdModeNotes)
		lblDetailStatus.Update()

	End Sub

	Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click

		'9/20/06
		If Sys.objSecurity.Flags = "RALTATIA" Then
			' With this security flag the user field holds an invoice number and must not be
			' blank. Return keeps the form open.
			If Len(Trim(txtUserField.Text)) = 0 Then
				MsgBox("Invoice Number is required!", MsgBoxStyle.Exclamation, "Raltatia Dental Error")
				Return
			End If
		End If

		'5/24/06
		If m_lngTemplateID = 0 And Len(Trim(txtTemplateName.Text)) > 0 Then
			HazShipment.FillTemplateName(Sys, ValidShip.Shipment.RegType, m_lngTemplateID, txtTemplateName.Text)
			DefaultsForTemplate()
		Else
			' Blanking the name drops a template that was chosen earlier.
			If m_lngTemplateID > 0 And Len(Trim(txtTemplateName.Text)) = 0 Then m_lngTemplateID = 0

			OK2Continue = True

			If m_lngTemplateID > 0 Then
				ValidShip.Shipment.TemplateID = m_lngTemplateID
			End If
			ValidShip.Shipment.CustomerID = lkpCustomer.Value(False)
			If cboModeID.ListIndex >= 0 Then
				' ItemData holds the mode ID for each combo entry.
				ValidShip.Shipment.ModeID = cboModeID.ItemData(cboModeID.ListIndex)
			Else
				ValidShip.Shipment.ModeID = 0 '5/24/06
			End If

			ValidShip.Shipment.UserField = txtUserField.Text
			ValidShip.Shipment.LoadNum = txtLoadNum.Text
			ValidShip.Shipment.UPSNumValvidor = txtUPSNumValvidor.Text '5/9/06
			Close()
		End If
	End Sub
    Private Sub cmdNext_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.GotFocus
        lblDetailStatus.Text = "" '8/16/06
        lblDetailStatus.Update()
    End Sub
	Private Sub cmdTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTemplate.Click

		'5/24/06
		Me.Enabled = False
		System.Windows.Forms.Application.DoEvents()

		HazShipment.FillTemplateName(Sys, ValidShip.Shipment.RegType, m_lngTemplateID, txtTemplateName.Text)

		DefaultsForTemplate()

		Me.Enabled = True
		System.Windows.Forms.Application.DoEvents()

	End Sub

	Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Dim rsTemp As CommonDBLayer.Arrayset
		Dim X As Integer
		Dim strSQL As String

		OK2Continue = False
		m_lngTemplateID = 0 '5/24/06

		'31296
		lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

		'3/29/06: Default in defaultMode for regulation type if no mode selected
		If ValidShip.Shipment.ModeID = 0 Then
			' If no mode is set, the company default is used according to RegType: 1 uses
			' DefaultMode, 2 uses DefaultModeIATA and 4 uses DefaultModeTDG. Any other type keeps
			' 0.
			strSQL = "SELECT DefaultMode, DefaultModeIATA, DefaultModeTDG FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
			If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
				If Not rsTemp.IsEmptySet Then
					If ValidShip.Shipment.RegType = 1 Then
						ValidShip.Shipment.ModeID = rsTemp.DefField("DefaultMode").Value(-1)
					ElseIf ValidShip.Shipment.RegType = 2 Then '5/11/06
						ValidShip.Shipment.ModeID = rsTemp.DefField("DefaultModeIATA").Value(-1)
					ElseIf ValidShip.Shipment.RegType = 4 Then '5/11/06
						ValidShip.Shipment.ModeID = rsTemp.DefField("DefaultModeTDG").Value(-1)
					End If
				End If
			End If
		End If

		' Mode 10 with FEDEXXML not "Y" relabels the user field as a tracking number.
		If ValidShip.Shipment.ModeID = 10 And Sys.Value("FEDEXXML") <> "Y" Then
			_lblLabel_7.Text = "Tracking ID"
			_lblLabel_7.ForeColor = System.Drawing.Color.Red '8/16/06
			ToolTip1.SetToolTip(txtUserField, "Enter the tracking number here.") '1/29/09
		End If

		'11/20/09: VALVIDOR
		If ValidShip.Shipment.VALVIDORShipment = True Then
			_lblLabel_7.Text = "Reference # (Ship To Addr)"
			ToolTip1.SetToolTip(txtUserField, "Reference # (Ship To Address)") '1/29/09
		End If

		'Fill Lookups
		HazShipment.FillShipmentCombos(Sys, cboModeID, lkpCustomer, ValidShip, DefaultModeID, False)

		'5/24/06: Moved up here
		If ValidShip.Shipment.TemplateID > 0 Then
			m_lngTemplateID = ValidShip.Shipment.TemplateID
			DefaultsForTemplate()
		Else
			lkpCustomer.Value(False) = ValidShip.Shipment.CustomerID
		End If
		' The shipment's template is cleared here. Next sets it again only if a template is still
		' chosen.
		ValidShip.Shipment.TemplateID = 0
		txtUserField.Text = ValidShip.Shipment.UserField
		txtLoadNum.Text = ValidShip.Shipment.LoadNum

		txtUPSNumValvidor.Text = ValidShip.Shipment.UPSNumValvidor

		lblUPSNumValvidor.Visible = False
		txtUPSNumValvidor.Visible = False
		If ValidShip.Shipment.VALVIDORShipment = True Then
			lblUPSNumValvidor.Visible = True
			txtUPSNumValvidor.Visible = True
		End If

		'9/20/06
		If Sys.objSecurity.Flags = "RALTATIA" Then
			_lblLabel_7.Text = "Invoice #"
			' Removes the "Invoice" prefix and the one character after it. For example, "Invoice
			' 12345" gives X = 1, and Mid from 9 returns "12345".
			X = InStr(ValidShip.Shipment.UserField, "Invoice")
			If X > 0 Then
				txtUserField.Text = Mid(ValidShip.Shipment.UserField, X + 8)
			End If
		End If
	End Sub
	Private Sub lkpCustomer_GotFocus(ByVal UniqueID As Object) Handles lkpCustomer.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(lkpCustomer) '8/16/06
		lblDetailStatus.Update()
	End Sub
	''' <summary>
	''' Reads the template's row and copies its name, customer and mode into the controls. Nothing
	''' is done when the ID is 0.
	''' </summary>
	Private Sub DefaultsForTemplate()

		Dim rsTemp As CommonDBLayer.Arrayset
		Dim X As Integer
		Dim strSQL As String

		If m_lngTemplateID > 0 Then
			' Templates are rows in Shipments, keyed by ShipmentID.
			strSQL = "SELECT CustomerID, ModeID, TemplateName " & "FROM Shipments WHERE Shipments.ShipmentID = " & m_lngTemplateID
			If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
				If Not rsTemp.IsEmptySet Then
					txtTemplateName.Text = rsTemp.DefField("TemplateName").Value(-1)
					' A blank customer on the template keeps the customer already in the lookup.
					If Len(Trim(rsTemp.DefField("CustomerID").Value(-1))) > 0 Then lkpCustomer.Value(False) = rsTemp.DefField("CustomerID").Value(-1)

					' Searches the combo for a matching ItemData. If there is no match, or the
					' mode is 0, the current selection stays.
					If rsTemp.DefField("ModeID").Value(-1) > 0 Then
						For X = 0 To cboModeID.ListCount - 1
							If cboModeID.ItemData(X) = rsTemp.DefField("ModeID").Value(-1) Then
								cboModeID.ListIndex = X
								Exit For
							End If
						Next X
					End If
				End If
			End If

			System.Windows.Forms.Application.DoEvents()
		End If
	End Sub

	Private Sub txtLoadNum_GotFocus(ByVal UniqueID As Object) Handles txtLoadNum.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(txtLoadNum) '8/16/06
		lblDetailStatus.Update()
	End Sub
	Private Sub txtTemplateName_GotFocus(ByVal UniqueID As Object) Handles txtTemplateName.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(txtTemplateName) '8/16/06
		lblDetailStatus.Update()
	End Sub
	Private Sub txtUserField_GotFocus(ByVal UniqueID As Object) Handles txtUserField.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(txtUserField) '8/16/06
		lblDetailStatus.Update()
	End Sub
	Private Sub txtUPSNumValvidor_GotFocus(ByVal UniqueID As Object) Handles txtUPSNumValvidor.GotFocus
		lblDetailStatus.Text = ToolTip1.GetToolTip(txtUPSNumValvidor)
		lblDetailStatus.Update()
	End Sub
End Class
