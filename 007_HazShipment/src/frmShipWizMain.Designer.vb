<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizMain))
		Me.cmdModeNotes = New System.Windows.Forms.Button()
		Me.cmdTemplate = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lkpCustomer = New IxvaRio.ctlLookup()
		Me.cboModeID = New CyleNix.ctlComboBox()
		Me.txtUserField = New CyleNix.ctlTextBox()
		Me.txtTemplateName = New CyleNix.ctlTextBox()
		Me.txtLoadNum = New CyleNix.ctlTextBox()
		Me.txtUPSNumValvidor = New CyleNix.ctlTextBox()
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdBack = New System.Windows.Forms.Button()
		Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
		Me._lblLabel_4 = New System.Windows.Forms.Label()
		Me._lblLabel_7 = New System.Windows.Forms.Label()
		Me.lblDetailStatus = New System.Windows.Forms.Label()
		Me._lblLabel_6 = New System.Windows.Forms.Label()
		Me._lblLabel_0 = New System.Windows.Forms.Label()
		Me._lblLabel_5 = New System.Windows.Forms.Label()
		Me._lblLabel_3 = New System.Windows.Forms.Label()
		Me._lblLabel_1 = New System.Windows.Forms.Label()
		Me._lblLabel_2 = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.lblUPSNumValvidor = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'cmdModeNotes
		'
		Me.cmdModeNotes.Location = New System.Drawing.Point(632, 338)
		Me.cmdModeNotes.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdModeNotes.Name = "cmdModeNotes"
		Me.cmdModeNotes.Size = New System.Drawing.Size(50, 38)
		Me.cmdModeNotes.TabIndex = 25
		Me.cmdModeNotes.Text = "..."
		'
		'cmdTemplate
		'
		Me.cmdTemplate.Image = CType(resources.GetObject("cmdTemplate.Image"), System.Drawing.Image)
		Me.cmdTemplate.Location = New System.Drawing.Point(564, 138)
		Me.cmdTemplate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdTemplate.Name = "cmdTemplate"
		Me.cmdTemplate.Size = New System.Drawing.Size(50, 40)
		Me.cmdTemplate.TabIndex = 22
		'
		'lkpCustomer
		'
		Me.lkpCustomer.AllowEdit = False
		Me.lkpCustomer.Location = New System.Drawing.Point(288, 290)
		Me.lkpCustomer.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
		Me.lkpCustomer.Name = "lkpCustomer"
		Me.lkpCustomer.SelLength = 0
		Me.lkpCustomer.SelStart = 0
		Me.lkpCustomer.SelText = ""
		Me.lkpCustomer.Size = New System.Drawing.Size(330, 32)
		Me.lkpCustomer.TabIndex = 2
		Me.lkpCustomer.TableName = Nothing
		Me.lkpCustomer.Tag = "2"
		Me.ToolTip1.SetToolTip(Me.lkpCustomer, "Select a Customer (Required).")
		Me.lkpCustomer.ToolTip = ""
		Me.lkpCustomer.UDFLookup = False
		'
		'cboModeID
		'
		Me.cboModeID.AutoSearch = CyleNix.clsControls.AutoSearchType.atStartsWith
		Me.cboModeID.BackColorDDSel = System.Drawing.Color.Empty
		Me.cboModeID.BackColorFixed = System.Drawing.Color.Empty
		Me.cboModeID.BackColorSel = System.Drawing.Color.Empty
		Me.cboModeID.BranchCol = 0
		Me.cboModeID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.algCenter}
		Me.cboModeID.ColDelim = ""
		Me.cboModeID.Cols = 1
		Me.cboModeID.ColWidths = Nothing
		Me.cboModeID.DataSource = CType(resources.GetObject("cboModeID.DataSource"), Object)
		Me.cboModeID.FocusSelect = True
		Me.cboModeID.ForeColorDDSel = System.Drawing.Color.Empty
		Me.cboModeID.ForeColorFixed = System.Drawing.Color.Empty
		Me.cboModeID.ForeColorSel = System.Drawing.Color.Empty
		Me.cboModeID.HeaderText = Nothing
		Me.cboModeID.ListBoxHeight = 0
		Me.cboModeID.ListBoxWidth = 0
		Me.cboModeID.ListIndex = -1
		Me.cboModeID.Location = New System.Drawing.Point(288, 338)
		Me.cboModeID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.cboModeID.MaxLength = 0
		Me.cboModeID.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.cboModeID.MousePointer = System.Windows.Forms.Cursors.Default
		Me.cboModeID.Name = "cboModeID"
		Me.cboModeID.RowHiLite = False
		Me.cboModeID.RowHiLtColor = System.Drawing.Color.Empty
		Me.cboModeID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.cbNone
		Me.cboModeID.ShowColumnHeader = True
		Me.cboModeID.Size = New System.Drawing.Size(330, 32)
		Me.cboModeID.Style = CyleNix.ctlComboBox.StyleType.cbDropDownList
		Me.cboModeID.TabIndex = 3
		Me.cboModeID.Tag = "3"
		Me.ToolTip1.SetToolTip(Me.cboModeID, "Select a Transportation Mode (Required).")
		Me.cboModeID.ToolTip = ""
		Me.cboModeID.ValueCol = 0
		'
		'txtUserField
		'
		Me.txtUserField.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUserField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUserField.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNone
		Me.txtUserField.CharacterTable = ""
		Me.txtUserField.FillChar = "_"
		Me.txtUserField.FocusSelect = False
		Me.txtUserField.Location = New System.Drawing.Point(288, 382)
		Me.txtUserField.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtUserField.Mask = ""
		Me.txtUserField.MaskChars = Nothing
		Me.txtUserField.MaxCharacters = 0
		Me.txtUserField.MaxLength = 0
		Me.txtUserField.MultiLine = False
		Me.txtUserField.Name = "txtUserField"
		Me.txtUserField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtUserField.SelLength = 0
		Me.txtUserField.SelStart = 0
		Me.txtUserField.SelText = ""
		Me.txtUserField.Size = New System.Drawing.Size(338, 32)
		Me.txtUserField.TabIndex = 4
		Me.txtUserField.Tag = "4"
		Me.txtUserField.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtUserField.TextLength = 0
		Me.txtUserField.TextRaw = ""
		Me.txtUserField.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtUserField, "Type anything you want into this field.")
		Me.txtUserField.UseFillChar = False
		'
		'txtTemplateName
		'
		Me.txtTemplateName.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTemplateName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTemplateName.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNone
		Me.txtTemplateName.CharacterTable = ""
		Me.txtTemplateName.FillChar = "_"
		Me.txtTemplateName.FocusSelect = False
		Me.txtTemplateName.Location = New System.Drawing.Point(288, 138)
		Me.txtTemplateName.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtTemplateName.Mask = ""
		Me.txtTemplateName.MaskChars = Nothing
		Me.txtTemplateName.MaxCharacters = 0
		Me.txtTemplateName.MaxLength = 0
		Me.txtTemplateName.MultiLine = False
		Me.txtTemplateName.Name = "txtTemplateName"
		Me.txtTemplateName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtTemplateName.SelLength = 0
		Me.txtTemplateName.SelStart = 0
		Me.txtTemplateName.SelText = ""
		Me.txtTemplateName.Size = New System.Drawing.Size(274, 32)
		Me.txtTemplateName.TabIndex = 1
		Me.txtTemplateName.Tag = "1"
		Me.txtTemplateName.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtTemplateName.TextLength = 0
		Me.txtTemplateName.TextRaw = ""
		Me.txtTemplateName.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtTemplateName, "Select a Template and a Customer.")
		Me.txtTemplateName.UseFillChar = False
		'
		'txtLoadNum
		'
		Me.txtLoadNum.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtLoadNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtLoadNum.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNone
		Me.txtLoadNum.CharacterTable = ""
		Me.txtLoadNum.FillChar = "_"
		Me.txtLoadNum.FocusSelect = False
		Me.txtLoadNum.Location = New System.Drawing.Point(288, 426)
		Me.txtLoadNum.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtLoadNum.Mask = ""
		Me.txtLoadNum.MaskChars = Nothing
		Me.txtLoadNum.MaxCharacters = 0
		Me.txtLoadNum.MaxLength = 0
		Me.txtLoadNum.MultiLine = False
		Me.txtLoadNum.Name = "txtLoadNum"
		Me.txtLoadNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtLoadNum.SelLength = 0
		Me.txtLoadNum.SelStart = 0
		Me.txtLoadNum.SelText = ""
		Me.txtLoadNum.Size = New System.Drawing.Size(338, 32)
		Me.txtLoadNum.TabIndex = 5
		Me.txtLoadNum.Tag = "5"
		Me.txtLoadNum.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtLoadNum.TextLength = 0
		Me.txtLoadNum.TextRaw = ""
		Me.txtLoadNum.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtLoadNum, "Load # (Truck, Plane, etc...) for compatibility/segregation checking.")
		Me.txtLoadNum.UseFillChar = False
		'
		'txtUPSNumValvidor
		'
		Me.txtUPSNumValvidor.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUPSNumValvidor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUPSNumValvidor.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNone
		Me.txtUPSNumValvidor.CharacterTable = ""
		Me.txtUPSNumValvidor.FillChar = "_"
		Me.txtUPSNumValvidor.FocusSelect = False
		Me.txtUPSNumValvidor.Location = New System.Drawing.Point(288, 472)
		Me.txtUPSNumValvidor.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtUPSNumValvidor.Mask = ""
		Me.txtUPSNumValvidor.MaskChars = Nothing
		Me.txtUPSNumValvidor.MaxCharacters = 0
		Me.txtUPSNumValvidor.MaxLength = 0
		Me.txtUPSNumValvidor.MultiLine = False
		Me.txtUPSNumValvidor.Name = "txtUPSNumValvidor"
		Me.txtUPSNumValvidor.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtUPSNumValvidor.SelLength = 0
		Me.txtUPSNumValvidor.SelStart = 0
		Me.txtUPSNumValvidor.SelText = ""
		Me.txtUPSNumValvidor.Size = New System.Drawing.Size(338, 32)
		Me.txtUPSNumValvidor.TabIndex = 6
		Me.txtUPSNumValvidor.Tag = "6"
		Me.txtUPSNumValvidor.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtUPSNumValvidor.TextLength = 0
		Me.txtUPSNumValvidor.TextRaw = ""
		Me.txtUPSNumValvidor.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtUPSNumValvidor, "UPS # (VALVIDOR)")
		Me.txtUPSNumValvidor.UseFillChar = False
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(8, 522)
		Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
		Me.cmdHelp.TabIndex = 7
		Me.cmdHelp.Text = "Help"
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
		'
		'cmdNext
		'
		Me.cmdNext.Location = New System.Drawing.Point(504, 522)
		Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(146, 50)
		Me.cmdNext.TabIndex = 10
		Me.cmdNext.Text = "Next >>"
		Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the material selection screen.")
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(344, 522)
		Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
		Me.cmdCancel.TabIndex = 9
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the shipment creation process.")
		'
		'cmdBack
		'
		Me.cmdBack.Location = New System.Drawing.Point(184, 522)
		Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdBack.Name = "cmdBack"
		Me.cmdBack.Size = New System.Drawing.Size(146, 50)
		Me.cmdBack.TabIndex = 8
		Me.cmdBack.Text = "<< Back"
		Me.cmdBack.Visible = False
		'
		'_fraPanel_2
		'
		Me._fraPanel_2.Location = New System.Drawing.Point(0, -8)
		Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me._fraPanel_2.Name = "_fraPanel_2"
		Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
		Me._fraPanel_2.TabIndex = 33
		Me._fraPanel_2.TabStop = False
		'
		'_lblLabel_4
		'
		Me._lblLabel_4.AutoSize = True
		Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_4.Location = New System.Drawing.Point(206, 434)
		Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_4.Name = "_lblLabel_4"
		Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_4.Size = New System.Drawing.Size(79, 25)
		Me._lblLabel_4.TabIndex = 42
		Me._lblLabel_4.Tag = "5"
		Me._lblLabel_4.Text = "Load #"
		Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_7
		'
		Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_7.Location = New System.Drawing.Point(2, 390)
		Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_7.Name = "_lblLabel_7"
		Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_7.Size = New System.Drawing.Size(284, 28)
		Me._lblLabel_7.TabIndex = 41
		Me._lblLabel_7.Tag = "4"
		Me._lblLabel_7.Text = "Reference ID"
		Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblDetailStatus
		'
		Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDetailStatus.Location = New System.Drawing.Point(8, 586)
		Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblDetailStatus.Name = "lblDetailStatus"
		Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDetailStatus.Size = New System.Drawing.Size(834, 34)
		Me.lblDetailStatus.TabIndex = 40
		Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblLabel_6
		'
		Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_6.ForeColor = System.Drawing.Color.Red
		Me._lblLabel_6.Location = New System.Drawing.Point(272, 250)
		Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_6.Name = "_lblLabel_6"
		Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_6.Size = New System.Drawing.Size(346, 26)
		Me._lblLabel_6.TabIndex = 39
		Me._lblLabel_6.Text = "Fill Shipment Information Below"
		Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblLabel_0
		'
		Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_0.ForeColor = System.Drawing.Color.Red
		Me._lblLabel_0.Location = New System.Drawing.Point(272, 186)
		Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_0.Name = "_lblLabel_0"
		Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_0.Size = New System.Drawing.Size(346, 26)
		Me._lblLabel_0.TabIndex = 38
		Me._lblLabel_0.Text = "Select Template"
		Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblLabel_5
		'
		Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_5.ForeColor = System.Drawing.Color.Red
		Me._lblLabel_5.Location = New System.Drawing.Point(272, 218)
		Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_5.Name = "_lblLabel_5"
		Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_5.Size = New System.Drawing.Size(346, 26)
		Me._lblLabel_5.TabIndex = 37
		Me._lblLabel_5.Text = "-AND / OR-"
		Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblLabel_3
		'
		Me._lblLabel_3.AutoSize = True
		Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_3.Location = New System.Drawing.Point(120, 346)
		Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_3.Name = "_lblLabel_3"
		Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_3.Size = New System.Drawing.Size(166, 25)
		Me._lblLabel_3.TabIndex = 36
		Me._lblLabel_3.Tag = "3"
		Me._lblLabel_3.Text = "Transport Mode"
		Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_1
		'
		Me._lblLabel_1.AutoSize = True
		Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_1.Location = New System.Drawing.Point(186, 298)
		Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_1.Name = "_lblLabel_1"
		Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_1.Size = New System.Drawing.Size(106, 25)
		Me._lblLabel_1.TabIndex = 35
		Me._lblLabel_1.Tag = "2"
		Me._lblLabel_1.Text = "Customer"
		Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_2
		'
		Me._lblLabel_2.AutoSize = True
		Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_2.Location = New System.Drawing.Point(184, 146)
		Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_2.Name = "_lblLabel_2"
		Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_2.Size = New System.Drawing.Size(100, 25)
		Me._lblLabel_2.TabIndex = 34
		Me._lblLabel_2.Tag = "1"
		Me._lblLabel_2.Text = "Template"
		Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(0, 82)
		Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(848, 40)
		Me.lblTitle.TabIndex = 32
		Me.lblTitle.Text = "Enter Shipment Information"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblUPSNumValvidor
		'
		Me.lblUPSNumValvidor.AutoSize = True
		Me.lblUPSNumValvidor.BackColor = System.Drawing.SystemColors.Control
		Me.lblUPSNumValvidor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUPSNumValvidor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUPSNumValvidor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUPSNumValvidor.Location = New System.Drawing.Point(114, 480)
		Me.lblUPSNumValvidor.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblUPSNumValvidor.Name = "lblUPSNumValvidor"
		Me.lblUPSNumValvidor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUPSNumValvidor.Size = New System.Drawing.Size(175, 25)
		Me.lblUPSNumValvidor.TabIndex = 44
		Me.lblUPSNumValvidor.Tag = "6"
		Me.lblUPSNumValvidor.Text = "UPS # (VALVIDOR)"
		Me.lblUPSNumValvidor.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmShipWizMain
		'
		Me.AcceptButton = Me.cmdNext
		Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(848, 628)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtUPSNumValvidor)
		Me.Controls.Add(Me.lblUPSNumValvidor)
		Me.Controls.Add(Me.cmdModeNotes)
		Me.Controls.Add(Me.cmdTemplate)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdBack)
		Me.Controls.Add(Me.lkpCustomer)
		Me.Controls.Add(Me.cmdNext)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cboModeID)
		Me.Controls.Add(Me._fraPanel_2)
		Me.Controls.Add(Me.txtUserField)
		Me.Controls.Add(Me.txtTemplateName)
		Me.Controls.Add(Me.txtLoadNum)
		Me.Controls.Add(Me._lblLabel_4)
		Me.Controls.Add(Me._lblLabel_7)
		Me.Controls.Add(Me.lblDetailStatus)
		Me.Controls.Add(Me._lblLabel_6)
		Me.Controls.Add(Me._lblLabel_0)
		Me.Controls.Add(Me._lblLabel_5)
		Me.Controls.Add(Me._lblLabel_3)
		Me.Controls.Add(Me._lblLabel_1)
		Me.Controls.Add(Me._lblLabel_2)
		Me.Controls.Add(Me.lblTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.Name = "frmShipWizMain"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Haz-Shipper Package Creation"
		Me.ToolTip1.SetToolTip(Me, "Select a template (which was created and saved in a prior shipment) or start by e" &
		"ntering basic shipment information as described below.")
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents cmdModeNotes As System.Windows.Forms.Button
	Public WithEvents cmdTemplate As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents lkpCustomer As IxvaRio.ctlLookup
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cboModeID As CyleNix.ctlComboBox
	Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
	Public WithEvents txtUserField As CyleNix.ctlTextBox
	Public WithEvents txtTemplateName As CyleNix.ctlTextBox
	Public WithEvents txtLoadNum As CyleNix.ctlTextBox
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents txtUPSNumValvidor As CyleNix.ctlTextBox
	Public WithEvents lblUPSNumValvidor As System.Windows.Forms.Label
#End Region
End Class
