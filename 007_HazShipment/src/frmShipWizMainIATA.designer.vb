<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizMainIATA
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
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdModeNotes As System.Windows.Forms.Button
    Public WithEvents cmdTemplate As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents txtWayBill As CyleNix.ctlTextBox
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents lkpCustomer As IxvaRio.ctlLookup
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cboModeID As CyleNix.ctlComboBox
    Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
    Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
    Public WithEvents txtAirportArr As CyleNix.ctlTextBox
    Public WithEvents txtUserField As CyleNix.ctlTextBox
    Public WithEvents txtAuth As CyleNix.ctlMemo
    Public WithEvents txtTemplateName As CyleNix.ctlTextBox
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizMainIATA))
        Me.cmdModeNotes = New System.Windows.Forms.Button()
        Me.cmdTemplate = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.txtWayBill = New CyleNix.ctlTextBox()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.lkpCustomer = New IxvaRio.ctlLookup()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboModeID = New CyleNix.ctlComboBox()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._lblLabel_9 = New System.Windows.Forms.Label()
        Me.txtAirportArr = New CyleNix.ctlTextBox()
        Me.txtUserField = New CyleNix.ctlTextBox()
        Me.txtAuth = New CyleNix.ctlMemo()
        Me.txtTemplateName = New CyleNix.ctlTextBox()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdModeNotes
        '
        Me.cmdModeNotes.Location = New System.Drawing.Point(624, 358)
        Me.cmdModeNotes.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdModeNotes.Name = "cmdModeNotes"
        Me.cmdModeNotes.Size = New System.Drawing.Size(50, 38)
        Me.cmdModeNotes.TabIndex = 31
        Me.cmdModeNotes.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdModeNotes, "Contact Information")
        '
        'cmdTemplate
        '
        Me.cmdTemplate.Image = CType(resources.GetObject("cmdTemplate.Image"), System.Drawing.Image)
        Me.cmdTemplate.Location = New System.Drawing.Point(556, 138)
        Me.cmdTemplate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdTemplate.Name = "cmdTemplate"
        Me.cmdTemplate.Size = New System.Drawing.Size(50, 40)
        Me.cmdTemplate.TabIndex = 26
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
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
        '
        'txtWayBill
        '
        Me.txtWayBill.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtWayBill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtWayBill.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.AnyCase
        Me.txtWayBill.CharacterTable = ""
        Me.txtWayBill.FillChar = "_"
        Me.txtWayBill.FocusSelect = False
        Me.txtWayBill.Location = New System.Drawing.Point(280, 312)
        Me.txtWayBill.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtWayBill.Mask = ""
        Me.txtWayBill.MaskChars = Nothing
        Me.txtWayBill.MaxCharacters = 0
        Me.txtWayBill.MaxLength = 0
        Me.txtWayBill.MultiLine = False
        Me.txtWayBill.Name = "txtWayBill"
        Me.txtWayBill.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtWayBill.SelLength = 0
        Me.txtWayBill.SelStart = 0
        Me.txtWayBill.SelText = ""
        Me.txtWayBill.Size = New System.Drawing.Size(194, 32)
        Me.txtWayBill.TabIndex = 3
        Me.txtWayBill.Tag = "2"
        Me.txtWayBill.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtWayBill.TextLength = 0
        Me.txtWayBill.TextRaw = ""
        Me.txtWayBill.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtWayBill, "Enter a Way Bill Number.")
        Me.txtWayBill.UseFillChar = False
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(184, 522)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 9
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return the the last Hazardous Materials Screen.")
        Me.cmdBack.Visible = False
        '
        'lkpCustomer
        '
        Me.lkpCustomer.AllowEdit = False
        Me.lkpCustomer.Location = New System.Drawing.Point(280, 266)
        Me.lkpCustomer.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.lkpCustomer.Name = "lkpCustomer"
        Me.lkpCustomer.SelLength = 0
        Me.lkpCustomer.SelStart = 0
        Me.lkpCustomer.SelText = ""
        Me.lkpCustomer.Size = New System.Drawing.Size(330, 32)
        Me.lkpCustomer.TabIndex = 2
        Me.lkpCustomer.TableName = Nothing
        Me.lkpCustomer.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.lkpCustomer, "Select a Customer (Required).")
        Me.lkpCustomer.ToolTip = ""
        Me.lkpCustomer.UDFLookup = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(504, 522)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 11
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the material selection screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(344, 522)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the shipment creation process.")
        '
        'cboModeID
        '
        Me.cboModeID.AutoSearch = CyleNix.clsControls.AutoSearchType.None
        Me.cboModeID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.BackColorSel = System.Drawing.Color.Empty
        Me.cboModeID.BranchCol = 0
        Me.cboModeID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.LeftJustify}
        Me.cboModeID.ColDelim = ""
        Me.cboModeID.Cols = 1
        Me.cboModeID.ColWidths = Nothing
        Me.cboModeID.DataSource = resources.GetObject("cboModeID.DataSource")
        Me.cboModeID.FocusSelect = True
        Me.cboModeID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboModeID.HeaderText = Nothing
        Me.cboModeID.ListBoxHeight = 0
        Me.cboModeID.ListBoxWidth = 0
        Me.cboModeID.ListIndex = -1
        Me.cboModeID.Location = New System.Drawing.Point(280, 354)
        Me.cboModeID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboModeID.MaxLength = 0
        Me.cboModeID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboModeID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboModeID.Name = "cboModeID"
        Me.cboModeID.RowHiLite = False
        Me.cboModeID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboModeID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.None
        Me.cboModeID.ShowColumnHeader = True
        Me.cboModeID.Size = New System.Drawing.Size(330, 32)
        Me.cboModeID.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboModeID.TabIndex = 5
        Me.cboModeID.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.cboModeID, "Select a Transportation Mode (Required).")
        Me.cboModeID.ToolTip = ""
        Me.cboModeID.ValueCol = 0
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Location = New System.Drawing.Point(2, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
        Me._fraPanel_2.TabIndex = 39
        Me._fraPanel_2.TabStop = False
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.AutoSize = True
        Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_9.Location = New System.Drawing.Point(130, 410)
        Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(140, 25)
        Me._lblLabel_9.TabIndex = 50
        Me._lblLabel_9.Tag = "5"
        Me._lblLabel_9.Text = "Reference ID"
        Me._lblLabel_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me._lblLabel_9, "5")
        '
        'txtAirportArr
        '
        Me.txtAirportArr.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAirportArr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAirportArr.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.AnyCase
        Me.txtAirportArr.CharacterTable = ""
        Me.txtAirportArr.FillChar = "_"
        Me.txtAirportArr.FocusSelect = False
        Me.txtAirportArr.Location = New System.Drawing.Point(616, 312)
        Me.txtAirportArr.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtAirportArr.Mask = ""
        Me.txtAirportArr.MaskChars = Nothing
        Me.txtAirportArr.MaxCharacters = 0
        Me.txtAirportArr.MaxLength = 0
        Me.txtAirportArr.MultiLine = False
        Me.txtAirportArr.Name = "txtAirportArr"
        Me.txtAirportArr.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAirportArr.SelLength = 0
        Me.txtAirportArr.SelStart = 0
        Me.txtAirportArr.SelText = ""
        Me.txtAirportArr.Size = New System.Drawing.Size(194, 32)
        Me.txtAirportArr.TabIndex = 4
        Me.txtAirportArr.Tag = "3"
        Me.txtAirportArr.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAirportArr.TextLength = 0
        Me.txtAirportArr.TextRaw = ""
        Me.txtAirportArr.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAirportArr, "Enter a Destination (Airport).")
        Me.txtAirportArr.UseFillChar = False
        '
        'txtUserField
        '
        Me.txtUserField.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtUserField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUserField.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.AnyCase
        Me.txtUserField.CharacterTable = ""
        Me.txtUserField.FillChar = "_"
        Me.txtUserField.FocusSelect = False
        Me.txtUserField.Location = New System.Drawing.Point(280, 402)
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
        Me.txtUserField.Size = New System.Drawing.Size(330, 32)
        Me.txtUserField.TabIndex = 6
        Me.txtUserField.Tag = "5"
        Me.txtUserField.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtUserField.TextLength = 0
        Me.txtUserField.TextRaw = ""
        Me.txtUserField.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtUserField, "Type anything you want into this field.")
        Me.txtUserField.UseFillChar = False
        '
        'txtAuth
        '
        Me.txtAuth.FocusSelect = False
        Me.txtAuth.Location = New System.Drawing.Point(280, 402)
        Me.txtAuth.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtAuth.MaxLength = CType(2147483647, Long)
        Me.txtAuth.Name = "txtAuth"
        Me.txtAuth.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtAuth.SelLength = 0
        Me.txtAuth.SelStart = 0
        Me.txtAuth.SelText = ""
        Me.txtAuth.Size = New System.Drawing.Size(330, 82)
        Me.txtAuth.TabIndex = 7
        Me.txtAuth.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.txtAuth, "Enter any Additional Autthorizations.")
        Me.txtAuth.ToolTipText = ""
        Me.txtAuth.UseRTF = False
        Me.txtAuth.Visible = False
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTemplateName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTemplateName.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.AnyCase
        Me.txtTemplateName.CharacterTable = ""
        Me.txtTemplateName.FillChar = "_"
        Me.txtTemplateName.FocusSelect = False
        Me.txtTemplateName.Location = New System.Drawing.Point(280, 138)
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
        Me.txtTemplateName.Tag = "4"
        Me.txtTemplateName.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTemplateName.TextLength = 0
        Me.txtTemplateName.TextRaw = ""
        Me.txtTemplateName.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtTemplateName, "Select a Template and a Customer.")
        Me.txtTemplateName.UseFillChar = False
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
        Me.lblDetailStatus.TabIndex = 49
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_8.Location = New System.Drawing.Point(264, 208)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(346, 26)
        Me._lblLabel_8.TabIndex = 48
        Me._lblLabel_8.Text = "-AND / OR-"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_7.Location = New System.Drawing.Point(264, 184)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(346, 26)
        Me._lblLabel_7.TabIndex = 47
        Me._lblLabel_7.Text = "Select Template"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_6.Location = New System.Drawing.Point(264, 232)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(346, 26)
        Me._lblLabel_6.TabIndex = 46
        Me._lblLabel_6.Text = "Fill Shipment Information Below"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.AutoSize = True
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_5.Location = New System.Drawing.Point(494, 320)
        Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(120, 25)
        Me._lblLabel_5.TabIndex = 45
        Me._lblLabel_5.Tag = "3"
        Me._lblLabel_5.Text = "Destination"
        Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_4.Location = New System.Drawing.Point(160, 314)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(107, 25)
        Me._lblLabel_4.TabIndex = 44
        Me._lblLabel_4.Tag = "2"
        Me._lblLabel_4.Text = "Way Bill #"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_0.Location = New System.Drawing.Point(18, 402)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(249, 25)
        Me._lblLabel_0.TabIndex = 43
        Me._lblLabel_0.Tag = "6"
        Me._lblLabel_0.Text = "Additional Authorizations"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lblLabel_0.Visible = False
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_3.Location = New System.Drawing.Point(104, 362)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(166, 25)
        Me._lblLabel_3.TabIndex = 42
        Me._lblLabel_3.Tag = "4"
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
        Me._lblLabel_1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_1.Location = New System.Drawing.Point(166, 274)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(106, 25)
        Me._lblLabel_1.TabIndex = 41
        Me._lblLabel_1.Tag = "1"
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
        Me._lblLabel_2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._lblLabel_2.Location = New System.Drawing.Point(174, 138)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(100, 25)
        Me._lblLabel_2.TabIndex = 40
        Me._lblLabel_2.Tag = "0"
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
        Me.lblTitle.TabIndex = 38
        Me.lblTitle.Text = "Enter Shipment Information"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizMainIATA
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(848, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdModeNotes)
        Me.Controls.Add(Me.cmdTemplate)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.txtWayBill)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.lkpCustomer)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboModeID)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.txtAirportArr)
        Me.Controls.Add(Me.txtUserField)
        Me.Controls.Add(Me.txtAuth)
        Me.Controls.Add(Me.txtTemplateName)
        Me.Controls.Add(Me._lblLabel_9)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._lblLabel_8)
        Me.Controls.Add(Me._lblLabel_7)
        Me.Controls.Add(Me._lblLabel_6)
        Me.Controls.Add(Me._lblLabel_5)
        Me.Controls.Add(Me._lblLabel_4)
        Me.Controls.Add(Me._lblLabel_0)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizMainIATA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Select a template (which was created and saved in a prior shipment) or start by e" &
        "ntering basic shipment information as described below.")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
