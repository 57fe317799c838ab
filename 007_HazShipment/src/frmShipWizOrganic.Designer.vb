<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizOrganic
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
	Public WithEvents txtPackMethod As System.Windows.Forms.TextBox
	Public WithEvents txtOuterPack As System.Windows.Forms.TextBox
	Public WithEvents txtInnerPack As System.Windows.Forms.TextBox
	Public WithEvents lblUNNum As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents lblCustomerID As System.Windows.Forms.Label
	Public WithEvents lblModeDesc As System.Windows.Forms.Label
	Public WithEvents lblProperName As System.Windows.Forms.Label
	Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents lblMaterial As System.Windows.Forms.Label
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents cboOrganicID As CyleNix.ctlComboBox
	Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
	Public WithEvents lblRQ As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
	Public WithEvents lblClass As System.Windows.Forms.Label
	Public WithEvents lblPkGroup As System.Windows.Forms.Label
	Public WithEvents txtConcentration As CyleNix.ctlTextBox
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents cboOrganicPackID As CyleNix.ctlComboBox
	Public WithEvents txtProperName As CyleNix.ctlTextBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizOrganic))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtPackMethod = New System.Windows.Forms.TextBox()
        Me.txtOuterPack = New System.Windows.Forms.TextBox()
        Me.txtInnerPack = New System.Windows.Forms.TextBox()
        Me.cboOrganicID = New CyleNix.ctlComboBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.txtConcentration = New CyleNix.ctlTextBox()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cboOrganicPackID = New CyleNix.ctlComboBox()
        Me.txtProperName = New CyleNix.ctlTextBox()
        Me.lblUNNum = New System.Windows.Forms.Label()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me.lblCustomerID = New System.Windows.Forms.Label()
        Me.lblModeDesc = New System.Windows.Forms.Label()
        Me.lblProperName = New System.Windows.Forms.Label()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me.lblRQ = New System.Windows.Forms.Label()
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblPkGroup = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me._fraPanel_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPackMethod
        '
        Me.txtPackMethod.AcceptsReturn = True
        Me.txtPackMethod.BackColor = System.Drawing.SystemColors.Window
        Me.txtPackMethod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPackMethod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPackMethod.Location = New System.Drawing.Point(648, 138)
        Me.txtPackMethod.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtPackMethod.MaxLength = 0
        Me.txtPackMethod.Name = "txtPackMethod"
        Me.txtPackMethod.ReadOnly = True
        Me.txtPackMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPackMethod.Size = New System.Drawing.Size(62, 33)
        Me.txtPackMethod.TabIndex = 2
        Me.txtPackMethod.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.txtPackMethod, "Packing Method for the selected Organic/Oxidizer.")
        '
        'txtOuterPack
        '
        Me.txtOuterPack.AcceptsReturn = True
        Me.txtOuterPack.BackColor = System.Drawing.SystemColors.Window
        Me.txtOuterPack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOuterPack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOuterPack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOuterPack.Location = New System.Drawing.Point(280, 370)
        Me.txtOuterPack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtOuterPack.MaxLength = 0
        Me.txtOuterPack.Name = "txtOuterPack"
        Me.txtOuterPack.ReadOnly = True
        Me.txtOuterPack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOuterPack.Size = New System.Drawing.Size(286, 33)
        Me.txtOuterPack.TabIndex = 6
        Me.txtOuterPack.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.txtOuterPack, "Outer Package for this Packaging Type.")
        Me.txtOuterPack.Visible = False
        '
        'txtInnerPack
        '
        Me.txtInnerPack.AcceptsReturn = True
        Me.txtInnerPack.BackColor = System.Drawing.SystemColors.Window
        Me.txtInnerPack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInnerPack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInnerPack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInnerPack.Location = New System.Drawing.Point(280, 322)
        Me.txtInnerPack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtInnerPack.MaxLength = 0
        Me.txtInnerPack.Name = "txtInnerPack"
        Me.txtInnerPack.ReadOnly = True
        Me.txtInnerPack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInnerPack.Size = New System.Drawing.Size(286, 33)
        Me.txtInnerPack.TabIndex = 5
        Me.txtInnerPack.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.txtInnerPack, "Inner Receptacle for this Packaging Type.")
        Me.txtInnerPack.Visible = False
        '
        'cboOrganicID
        '
        Me.cboOrganicID.AutoSearch = CyleNix.clsControls.AutoSearchType.NoSearch
        Me.cboOrganicID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboOrganicID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboOrganicID.BackColorSel = System.Drawing.Color.Empty
        Me.cboOrganicID.BranchCol = 0
        Me.cboOrganicID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.flexAlignGeneral}
        Me.cboOrganicID.ColDelim = ""
        Me.cboOrganicID.Cols = 1
        Me.cboOrganicID.ColWidths = Nothing
        Me.cboOrganicID.DataSource = resources.GetObject("cboOrganicID.DataSource")
        Me.cboOrganicID.FocusSelect = True
        Me.cboOrganicID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboOrganicID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboOrganicID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboOrganicID.HeaderText = Nothing
        Me.cboOrganicID.ListBoxHeight = CType(0, Long)
        Me.cboOrganicID.ListBoxWidth = CType(0, Long)
        Me.cboOrganicID.ListIndex = -1
        Me.cboOrganicID.Location = New System.Drawing.Point(280, 138)
        Me.cboOrganicID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboOrganicID.MaxLength = 0
        Me.cboOrganicID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboOrganicID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboOrganicID.Name = "cboOrganicID"
        Me.cboOrganicID.RowHiLite = False
        Me.cboOrganicID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboOrganicID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.VertIcon
        Me.cboOrganicID.ShowColumnHeader = True
        Me.cboOrganicID.Size = New System.Drawing.Size(306, 32)
        Me.cboOrganicID.Style = CyleNix.ctlComboBox.StyleType.CSDropDown
        Me.cboOrganicID.TabIndex = 1
        Me.cboOrganicID.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cboOrganicID, "Select organic/oxidizer for this UN number.")
        Me.cboOrganicID.ToolTip = ""
        Me.cboOrganicID.ValueCol = 0
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 522)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 8
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'txtConcentration
        '
        Me.txtConcentration.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtConcentration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtConcentration.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtConcentration.CharacterTable = ""
        Me.txtConcentration.FillChar = "_"
        Me.txtConcentration.FocusSelect = False
        Me.txtConcentration.Location = New System.Drawing.Point(280, 442)
        Me.txtConcentration.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtConcentration.Mask = ""
        Me.txtConcentration.MaskChars = Nothing
        Me.txtConcentration.MaxCharacters = 0
        Me.txtConcentration.MaxLength = 0
        Me.txtConcentration.MultiLine = False
        Me.txtConcentration.Name = "txtConcentration"
        Me.txtConcentration.PasswordChar = Global.Microsoft.VisualBasic.Chr(0)
        Me.txtConcentration.SelLength = 0
        Me.txtConcentration.SelStart = 0
        Me.txtConcentration.SelText = ""
        Me.txtConcentration.Size = New System.Drawing.Size(290, 32)
        Me.txtConcentration.TabIndex = 7
        Me.txtConcentration.Tag = "7"
        Me.txtConcentration.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtConcentration.TextLength = 0
        Me.txtConcentration.TextRaw = ""
        Me.txtConcentration.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtConcentration, "Enter the Concentration Percentage.")
        Me.txtConcentration.UseFillChar = False
        Me.txtConcentration.Visible = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(504, 522)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 11
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(344, 522)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(184, 522)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 9
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
        '
        'cboOrganicPackID
        '
        Me.cboOrganicPackID.AutoSearch = CyleNix.clsControls.AutoSearchType.NoSearch
        Me.cboOrganicPackID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboOrganicPackID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboOrganicPackID.BackColorSel = System.Drawing.Color.Empty
        Me.cboOrganicPackID.BranchCol = 0
        Me.cboOrganicPackID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.flexAlignGeneral}
        Me.cboOrganicPackID.ColDelim = ""
        Me.cboOrganicPackID.Cols = 1
        Me.cboOrganicPackID.ColWidths = Nothing
        Me.cboOrganicPackID.DataSource = resources.GetObject("cboOrganicPackID.DataSource")
        Me.cboOrganicPackID.FocusSelect = True
        Me.cboOrganicPackID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboOrganicPackID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboOrganicPackID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboOrganicPackID.HeaderText = Nothing
        Me.cboOrganicPackID.ListBoxHeight = CType(0, Long)
        Me.cboOrganicPackID.ListBoxWidth = CType(0, Long)
        Me.cboOrganicPackID.ListIndex = -1
        Me.cboOrganicPackID.Location = New System.Drawing.Point(280, 242)
        Me.cboOrganicPackID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboOrganicPackID.MaxLength = 0
        Me.cboOrganicPackID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboOrganicPackID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboOrganicPackID.Name = "cboOrganicPackID"
        Me.cboOrganicPackID.RowHiLite = False
        Me.cboOrganicPackID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboOrganicPackID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.VertIcon
        Me.cboOrganicPackID.ShowColumnHeader = True
        Me.cboOrganicPackID.Size = New System.Drawing.Size(306, 32)
        Me.cboOrganicPackID.Style = CyleNix.ctlComboBox.StyleType.CSDropDown
        Me.cboOrganicPackID.TabIndex = 4
        Me.cboOrganicPackID.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cboOrganicPackID, "Select the package type for this Organic/Oxidizer.")
        Me.cboOrganicPackID.ToolTip = ""
        Me.cboOrganicPackID.ValueCol = 0
        Me.cboOrganicPackID.Visible = False
        '
        'txtProperName
        '
        Me.txtProperName.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtProperName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtProperName.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtProperName.CharacterTable = ""
        Me.txtProperName.FillChar = "_"
        Me.txtProperName.FocusSelect = False
        Me.txtProperName.Location = New System.Drawing.Point(280, 186)
        Me.txtProperName.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtProperName.Mask = ""
        Me.txtProperName.MaskChars = Nothing
        Me.txtProperName.MaxCharacters = 0
        Me.txtProperName.MaxLength = 0
        Me.txtProperName.MultiLine = False
        Me.txtProperName.Name = "txtProperName"
        Me.txtProperName.PasswordChar = Global.Microsoft.VisualBasic.Chr(0)
        Me.txtProperName.SelLength = 0
        Me.txtProperName.SelStart = 0
        Me.txtProperName.SelText = ""
        Me.txtProperName.Size = New System.Drawing.Size(554, 32)
        Me.txtProperName.TabIndex = 3
        Me.txtProperName.Tag = "3"
        Me.txtProperName.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtProperName.TextLength = 0
        Me.txtProperName.TextRaw = ""
        Me.txtProperName.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtProperName, "Modify the technical name for this Organic/Oxidizer - only if different that what" &
        " is being shipped.")
        Me.txtProperName.UseFillChar = False
        Me.txtProperName.Visible = False
        '
        'lblUNNum
        '
        Me.lblUNNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUNNum.Location = New System.Drawing.Point(664, 22)
        Me.lblUNNum.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblUNNum.Name = "lblUNNum"
        Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUNNum.Size = New System.Drawing.Size(98, 26)
        Me.lblUNNum.TabIndex = 28
        Me.lblUNNum.Text = "UN1090"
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
        Me.lblDetailStatus.TabIndex = 51
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(120, 48)
        Me.lblCustomerID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(130, 26)
        Me.lblCustomerID.TabIndex = 27
        Me.lblCustomerID.Text = "Customer"
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(344, 48)
        Me.lblModeDesc.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(378, 26)
        Me.lblModeDesc.TabIndex = 26
        Me.lblModeDesc.Text = "Mode Description"
        '
        'lblProperName
        '
        Me.lblProperName.AutoSize = True
        Me.lblProperName.BackColor = System.Drawing.SystemColors.Control
        Me.lblProperName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProperName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProperName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProperName.Location = New System.Drawing.Point(106, 194)
        Me.lblProperName.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblProperName.Name = "lblProperName"
        Me.lblProperName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProperName.Size = New System.Drawing.Size(165, 25)
        Me.lblProperName.TabIndex = 50
        Me.lblProperName.Tag = "3"
        Me.lblProperName.Text = "Technical Name"
        Me.lblProperName.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProperName.Visible = False
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.AutoSize = True
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(16, 450)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(262, 25)
        Me._lblLabel_6.TabIndex = 49
        Me._lblLabel_6.Tag = "7"
        Me._lblLabel_6.Text = "Concentration Percentage"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lblLabel_6.Visible = False
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.AutoSize = True
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_5.Location = New System.Drawing.Point(120, 378)
        Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(155, 25)
        Me._lblLabel_5.TabIndex = 48
        Me._lblLabel_5.Tag = "6"
        Me._lblLabel_5.Text = "Outer Package"
        Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lblLabel_5.Visible = False
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(102, 330)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(173, 25)
        Me._lblLabel_4.TabIndex = 47
        Me._lblLabel_4.Tag = "5"
        Me._lblLabel_4.Text = "Inner Receptacle"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lblLabel_4.Visible = False
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(36, 250)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(232, 25)
        Me._lblLabel_3.TabIndex = 46
        Me._lblLabel_3.Tag = "4"
        Me._lblLabel_3.Text = "Choose Package Type"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lblLabel_3.Visible = False
        '
        'lblMaterial
        '
        Me.lblMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaterial.Location = New System.Drawing.Point(56, 22)
        Me.lblMaterial.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaterial.Size = New System.Drawing.Size(362, 26)
        Me.lblMaterial.TabIndex = 29
        Me.lblMaterial.Text = "Material Name"
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.AutoSize = True
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(600, 146)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(46, 25)
        Me._lblLabel_2.TabIndex = 45
        Me._lblLabel_2.Tag = "2"
        Me._lblLabel_2.Text = "PM"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(40, 146)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(238, 25)
        Me._lblLabel_1.TabIndex = 44
        Me._lblLabel_1.Tag = "1"
        Me._lblLabel_1.Text = "Select Organic/Oxidizer"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = True
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(264, 46)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(66, 26)
        Me._lblLabel_8.TabIndex = 24
        Me._lblLabel_8.Text = "Mode"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.AutoSize = True
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(6, 46)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(107, 26)
        Me._lblLabel_7.TabIndex = 25
        Me._lblLabel_7.Text = "Customer"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Controls.Add(Me.lblMaterial)
        Me._fraPanel_2.Controls.Add(Me.lblUNNum)
        Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
        Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_7)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_8)
        Me._fraPanel_2.Controls.Add(Me.lblRQ)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_0)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_10)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
        Me._fraPanel_2.TabIndex = 43
        Me._fraPanel_2.TabStop = False
        '
        'lblRQ
        '
        Me.lblRQ.AutoSize = True
        Me.lblRQ.BackColor = System.Drawing.SystemColors.Control
        Me.lblRQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRQ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRQ.ForeColor = System.Drawing.Color.Red
        Me.lblRQ.Location = New System.Drawing.Point(8, 22)
        Me.lblRQ.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRQ.Name = "lblRQ"
        Me.lblRQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRQ.Size = New System.Drawing.Size(45, 26)
        Me.lblRQ.TabIndex = 23
        Me.lblRQ.Text = "RQ"
        Me.lblRQ.Visible = False
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(424, 22)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(67, 26)
        Me._lblLabel_0.TabIndex = 22
        Me._lblLabel_0.Text = "Class"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = True
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(768, 22)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(44, 26)
        Me._lblLabel_10.TabIndex = 21
        Me._lblLabel_10.Text = "PG"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.SystemColors.Control
        Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.ForeColor = System.Drawing.Color.Red
        Me.lblClass.Location = New System.Drawing.Point(496, 22)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClass.Size = New System.Drawing.Size(162, 26)
        Me.lblClass.TabIndex = 20
        Me.lblClass.Text = "2.22/2.22/2.22"
        '
        'lblPkGroup
        '
        Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
        Me.lblPkGroup.Location = New System.Drawing.Point(808, 22)
        Me.lblPkGroup.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPkGroup.Name = "lblPkGroup"
        Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPkGroup.Size = New System.Drawing.Size(30, 26)
        Me.lblPkGroup.TabIndex = 19
        Me.lblPkGroup.Text = "III"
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
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Select Organic Packaging"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizOrganic
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(848, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.lblProperName)
        Me.Controls.Add(Me._lblLabel_6)
        Me.Controls.Add(Me._lblLabel_5)
        Me.Controls.Add(Me._lblLabel_4)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me.cboOrganicID)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.txtPackMethod)
        Me.Controls.Add(Me.txtOuterPack)
        Me.Controls.Add(Me.txtInnerPack)
        Me.Controls.Add(Me.txtConcentration)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cboOrganicPackID)
        Me.Controls.Add(Me.txtProperName)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizOrganic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Select the Organic Packing information for this UN number.")
        Me._fraPanel_2.ResumeLayout(False)
        Me._fraPanel_2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
