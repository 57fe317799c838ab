<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizLithium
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizLithium))
        Me.lblModeDesc = New System.Windows.Forms.Label()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.lblCustomerID = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblRQ = New System.Windows.Forms.Label()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me._lblLabel_11 = New System.Windows.Forms.Label()
        Me._lblLabel_12 = New System.Windows.Forms.Label()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.lblUNNum = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblPkGroup = New System.Windows.Forms.Label()
        Me.txtContentCell = New CyleNix.ctlDoubleBox()
        Me.txtAuth = New CyleNix.ctlTextBox()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.txtNumCells = New CyleNix.ctlDoubleBox()
        Me.txtNumBatteries = New CyleNix.ctlDoubleBox()
        Me.txtWeight = New CyleNix.ctlDoubleBox()
        Me.txtContentBattery = New CyleNix.ctlDoubleBox()
        Me.txtNetWeight = New CyleNix.ctlDoubleBox()
        Me.fraBatteryType = New System.Windows.Forms.GroupBox()
        Me._fraFrame_2 = New System.Windows.Forms.Panel()
        Me._fraFrame_1 = New System.Windows.Forms.Panel()
        Me.optPrimary = New System.Windows.Forms.RadioButton()
        Me.optSecondary = New System.Windows.Forms.RadioButton()
        Me._fraFrame_0 = New System.Windows.Forms.Panel()
        Me.optLithiumIon = New System.Windows.Forms.RadioButton()
        Me.optLithiumAlloy = New System.Windows.Forms.RadioButton()
        Me.optLithiumMetal = New System.Windows.Forms.RadioButton()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._lblLabel_16 = New System.Windows.Forms.Label()
        Me.lblLabelGramsCell = New System.Windows.Forms.Label()
        Me.lblLabelGramsBattery = New System.Windows.Forms.Label()
        Me.chkLithiumWaste = New System.Windows.Forms.CheckBox()
        Me.optCargo = New System.Windows.Forms.RadioButton()
        Me.optPassenger = New System.Windows.Forms.RadioButton()
        Me.cboNetWeight = New System.Windows.Forms.ComboBox()
        Me.cboWeight = New System.Windows.Forms.ComboBox()
        Me.chkDamaged = New System.Windows.Forms.CheckBox()
        Me.chkPrototype = New System.Windows.Forms.CheckBox()
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me.fraBatteryOther = New System.Windows.Forms.GroupBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me._fraPanel_2.SuspendLayout()
        Me.fraBatteryType.SuspendLayout()
        Me._fraFrame_1.SuspendLayout()
        Me._fraFrame_0.SuspendLayout()
        Me.fraBatteryOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(344, 50)
        Me.lblModeDesc.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(378, 26)
        Me.lblModeDesc.TabIndex = 29
        Me.lblModeDesc.Text = "Mode Description"
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(22, 604)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 19
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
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
        Me.lblCustomerID.TabIndex = 30
        Me.lblCustomerID.Text = "Customer"
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = True
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(6, 50)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(107, 26)
        Me._lblLabel_8.TabIndex = 28
        Me._lblLabel_8.Text = "Customer"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(390, 604)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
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
        Me.lblRQ.TabIndex = 26
        Me.lblRQ.Text = "RQ"
        Me.lblRQ.Visible = False
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(230, 604)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 20
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = True
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(264, 50)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(66, 26)
        Me._lblLabel_10.TabIndex = 27
        Me._lblLabel_10.Text = "Mode"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_11
        '
        Me._lblLabel_11.AutoSize = True
        Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_11.Location = New System.Drawing.Point(424, 22)
        Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_11.Name = "_lblLabel_11"
        Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_11.Size = New System.Drawing.Size(67, 26)
        Me._lblLabel_11.TabIndex = 25
        Me._lblLabel_11.Text = "Class"
        Me._lblLabel_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_12
        '
        Me._lblLabel_12.AutoSize = True
        Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_12.Location = New System.Drawing.Point(768, 22)
        Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_12.Name = "_lblLabel_12"
        Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_12.Size = New System.Drawing.Size(44, 26)
        Me._lblLabel_12.TabIndex = 24
        Me._lblLabel_12.Text = "PG"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Controls.Add(Me.lblMaterial)
        Me._fraPanel_2.Controls.Add(Me.lblUNNum)
        Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
        Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_8)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_10)
        Me._fraPanel_2.Controls.Add(Me.lblRQ)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_11)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_12)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Location = New System.Drawing.Point(14, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(890, 86)
        Me._fraPanel_2.TabIndex = 40
        Me._fraPanel_2.TabStop = False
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
        Me.lblMaterial.TabIndex = 32
        Me.lblMaterial.Text = "Material Name"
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
        Me.lblUNNum.TabIndex = 31
        Me.lblUNNum.Text = "UN1090"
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
        Me.lblClass.TabIndex = 23
        Me.lblClass.Text = "2.22/2.22/2.22"
        '
        'lblPkGroup
        '
        Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
        Me.lblPkGroup.Location = New System.Drawing.Point(816, 22)
        Me.lblPkGroup.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPkGroup.Name = "lblPkGroup"
        Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPkGroup.Size = New System.Drawing.Size(30, 26)
        Me.lblPkGroup.TabIndex = 22
        Me.lblPkGroup.Text = "III"
        '
        'txtContentCell
        '
        Me.txtContentCell.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtContentCell.CustomFormat = ""
        Me.txtContentCell.DecimalPlaces = 0
        Me.txtContentCell.FillColor = System.Drawing.SystemColors.Window
        Me.txtContentCell.FocusSelect = False
        Me.txtContentCell.Location = New System.Drawing.Point(768, 20)
        Me.txtContentCell.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtContentCell.MaxValue = 0R
        Me.txtContentCell.MinValue = 0R
        Me.txtContentCell.MoneyFormat = False
        Me.txtContentCell.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtContentCell.Name = "txtContentCell"
        Me.txtContentCell.SelText = ""
        Me.txtContentCell.Size = New System.Drawing.Size(110, 32)
        Me.txtContentCell.Spin = CyleNix.clsControls.SpinType.None
        Me.txtContentCell.SpinChange = 1.0R
        Me.txtContentCell.TabIndex = 6
        Me.txtContentCell.Tag = "2"
        Me.txtContentCell.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtContentCell.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtContentCell, "What is the grams of equivalent lithium content in each cell being shipped.")
        Me.txtContentCell.Value = 0R
        '
        'txtAuth
        '
        Me.txtAuth.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAuth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAuth.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.None
        Me.txtAuth.CharacterTable = ""
        Me.txtAuth.FillChar = "_"
        Me.txtAuth.FocusSelect = False
        Me.txtAuth.Location = New System.Drawing.Point(156, 108)
        Me.txtAuth.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtAuth.Mask = ""
        Me.txtAuth.MaskChars = Nothing
        Me.txtAuth.MaxCharacters = 0
        Me.txtAuth.MaxLength = 0
        Me.txtAuth.MultiLine = False
        Me.txtAuth.Name = "txtAuth"
        Me.txtAuth.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAuth.SelLength = 0
        Me.txtAuth.SelStart = 0
        Me.txtAuth.SelText = ""
        Me.txtAuth.Size = New System.Drawing.Size(554, 32)
        Me.txtAuth.TabIndex = 9
        Me.txtAuth.Tag = "5"
        Me.txtAuth.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAuth.TextLength = 0
        Me.txtAuth.TextRaw = ""
        Me.txtAuth.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAuth, "Enter the Competent Authority for this shipment.")
        Me.txtAuth.UseFillChar = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(550, 604)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 22
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'txtNumCells
        '
        Me.txtNumCells.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumCells.CustomFormat = ""
        Me.txtNumCells.DecimalPlaces = 0
        Me.txtNumCells.FillColor = System.Drawing.SystemColors.Window
        Me.txtNumCells.FocusSelect = False
        Me.txtNumCells.Location = New System.Drawing.Point(156, 20)
        Me.txtNumCells.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtNumCells.MaxValue = 0R
        Me.txtNumCells.MinValue = 0R
        Me.txtNumCells.MoneyFormat = False
        Me.txtNumCells.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtNumCells.Name = "txtNumCells"
        Me.txtNumCells.SelText = ""
        Me.txtNumCells.Size = New System.Drawing.Size(98, 32)
        Me.txtNumCells.Spin = CyleNix.clsControls.SpinType.None
        Me.txtNumCells.SpinChange = 1.0R
        Me.txtNumCells.TabIndex = 5
        Me.txtNumCells.Tag = "1"
        Me.txtNumCells.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNumCells.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtNumCells, "Number of cells in this shipment.  Use cells OR batteries but NOT both.")
        Me.txtNumCells.Value = 0R
        '
        'txtNumBatteries
        '
        Me.txtNumBatteries.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumBatteries.CustomFormat = ""
        Me.txtNumBatteries.DecimalPlaces = 0
        Me.txtNumBatteries.FillColor = System.Drawing.SystemColors.Window
        Me.txtNumBatteries.FocusSelect = False
        Me.txtNumBatteries.Location = New System.Drawing.Point(156, 64)
        Me.txtNumBatteries.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtNumBatteries.MaxValue = 0R
        Me.txtNumBatteries.MinValue = 0R
        Me.txtNumBatteries.MoneyFormat = False
        Me.txtNumBatteries.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtNumBatteries.Name = "txtNumBatteries"
        Me.txtNumBatteries.SelText = ""
        Me.txtNumBatteries.Size = New System.Drawing.Size(98, 32)
        Me.txtNumBatteries.Spin = CyleNix.clsControls.SpinType.None
        Me.txtNumBatteries.SpinChange = 1.0R
        Me.txtNumBatteries.TabIndex = 7
        Me.txtNumBatteries.Tag = "3"
        Me.txtNumBatteries.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNumBatteries.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtNumBatteries, "Number of batteries in this shipment.  Used Batteriesl OR cells but NOT BOTH.")
        Me.txtNumBatteries.Value = 0R
        '
        'txtWeight
        '
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtWeight.CustomFormat = ""
        Me.txtWeight.DecimalPlaces = 0
        Me.txtWeight.FillColor = System.Drawing.SystemColors.Window
        Me.txtWeight.FocusSelect = False
        Me.txtWeight.Location = New System.Drawing.Point(156, 152)
        Me.txtWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtWeight.MaxValue = 0R
        Me.txtWeight.MinValue = 0R
        Me.txtWeight.MoneyFormat = False
        Me.txtWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.SelText = ""
        Me.txtWeight.Size = New System.Drawing.Size(106, 32)
        Me.txtWeight.Spin = CyleNix.clsControls.SpinType.None
        Me.txtWeight.SpinChange = 1.0R
        Me.txtWeight.TabIndex = 10
        Me.txtWeight.Tag = "6"
        Me.txtWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtWeight.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtWeight, "Enter the Gross Weight of this package.")
        Me.txtWeight.Value = 0R
        '
        'txtContentBattery
        '
        Me.txtContentBattery.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtContentBattery.CustomFormat = ""
        Me.txtContentBattery.DecimalPlaces = 0
        Me.txtContentBattery.FillColor = System.Drawing.SystemColors.Window
        Me.txtContentBattery.FocusSelect = False
        Me.txtContentBattery.Location = New System.Drawing.Point(768, 64)
        Me.txtContentBattery.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtContentBattery.MaxValue = 0R
        Me.txtContentBattery.MinValue = 0R
        Me.txtContentBattery.MoneyFormat = False
        Me.txtContentBattery.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtContentBattery.Name = "txtContentBattery"
        Me.txtContentBattery.SelText = ""
        Me.txtContentBattery.Size = New System.Drawing.Size(110, 32)
        Me.txtContentBattery.Spin = CyleNix.clsControls.SpinType.None
        Me.txtContentBattery.SpinChange = 1.0R
        Me.txtContentBattery.TabIndex = 8
        Me.txtContentBattery.Tag = "4"
        Me.txtContentBattery.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtContentBattery.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtContentBattery, "What is the grams of equivalent lithium content in each battery")
        Me.txtContentBattery.Value = 0R
        '
        'txtNetWeight
        '
        Me.txtNetWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNetWeight.CustomFormat = ""
        Me.txtNetWeight.DecimalPlaces = 0
        Me.txtNetWeight.FillColor = System.Drawing.SystemColors.Window
        Me.txtNetWeight.FocusSelect = False
        Me.txtNetWeight.Location = New System.Drawing.Point(664, 152)
        Me.txtNetWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtNetWeight.MaxValue = 0R
        Me.txtNetWeight.MinValue = 0R
        Me.txtNetWeight.MoneyFormat = False
        Me.txtNetWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtNetWeight.Name = "txtNetWeight"
        Me.txtNetWeight.SelText = ""
        Me.txtNetWeight.Size = New System.Drawing.Size(106, 32)
        Me.txtNetWeight.Spin = CyleNix.clsControls.SpinType.None
        Me.txtNetWeight.SpinChange = 1.0R
        Me.txtNetWeight.TabIndex = 12
        Me.txtNetWeight.Tag = "7"
        Me.txtNetWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNetWeight.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtNetWeight, "Enter the Net Weight of each Battery.")
        Me.txtNetWeight.Value = 0R
        '
        'fraBatteryType
        '
        Me.fraBatteryType.Controls.Add(Me._fraFrame_2)
        Me.fraBatteryType.Controls.Add(Me._fraFrame_1)
        Me.fraBatteryType.Controls.Add(Me._fraFrame_0)
        Me.fraBatteryType.Controls.Add(Me._lblLabel_2)
        Me.fraBatteryType.Controls.Add(Me._lblLabel_1)
        Me.fraBatteryType.Location = New System.Drawing.Point(18, 140)
        Me.fraBatteryType.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraBatteryType.Name = "fraBatteryType"
        Me.fraBatteryType.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraBatteryType.Size = New System.Drawing.Size(886, 138)
        Me.fraBatteryType.TabIndex = 35
        Me.fraBatteryType.TabStop = False
        '
        '_fraFrame_2
        '
        Me._fraFrame_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_2.Location = New System.Drawing.Point(204, 144)
        Me._fraFrame_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_2.Name = "_fraFrame_2"
        Me._fraFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_2.Size = New System.Drawing.Size(586, 26)
        Me._fraFrame_2.TabIndex = 37
        '
        '_fraFrame_1
        '
        Me._fraFrame_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_1.Controls.Add(Me.optPrimary)
        Me._fraFrame_1.Controls.Add(Me.optSecondary)
        Me._fraFrame_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_1.Location = New System.Drawing.Point(204, 96)
        Me._fraFrame_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_1.Name = "_fraFrame_1"
        Me._fraFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_1.Size = New System.Drawing.Size(542, 26)
        Me._fraFrame_1.TabIndex = 36
        '
        'optPrimary
        '
        Me.optPrimary.BackColor = System.Drawing.SystemColors.Control
        Me.optPrimary.Checked = True
        Me.optPrimary.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPrimary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPrimary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPrimary.Location = New System.Drawing.Point(2, -4)
        Me.optPrimary.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optPrimary.Name = "optPrimary"
        Me.optPrimary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPrimary.Size = New System.Drawing.Size(206, 34)
        Me.optPrimary.TabIndex = 3
        Me.optPrimary.TabStop = True
        Me.optPrimary.Text = "Primary Battery"
        Me.ToolTip1.SetToolTip(Me.optPrimary, "Is this a Primary Battery (non-rechargeable).")
        Me.optPrimary.UseVisualStyleBackColor = False
        '
        'optSecondary
        '
        Me.optSecondary.BackColor = System.Drawing.SystemColors.Control
        Me.optSecondary.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSecondary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSecondary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSecondary.Location = New System.Drawing.Point(220, -4)
        Me.optSecondary.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optSecondary.Name = "optSecondary"
        Me.optSecondary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSecondary.Size = New System.Drawing.Size(234, 34)
        Me.optSecondary.TabIndex = 4
        Me.optSecondary.TabStop = True
        Me.optSecondary.Text = "Secondary Battery"
        Me.ToolTip1.SetToolTip(Me.optSecondary, "Is this a Secondary Battery (rechargeable).")
        Me.optSecondary.UseVisualStyleBackColor = False
        '
        '_fraFrame_0
        '
        Me._fraFrame_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraFrame_0.Controls.Add(Me.optLithiumIon)
        Me._fraFrame_0.Controls.Add(Me.optLithiumAlloy)
        Me._fraFrame_0.Controls.Add(Me.optLithiumMetal)
        Me._fraFrame_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_0.Location = New System.Drawing.Point(204, 48)
        Me._fraFrame_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_0.Name = "_fraFrame_0"
        Me._fraFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_0.Size = New System.Drawing.Size(550, 26)
        Me._fraFrame_0.TabIndex = 35
        '
        'optLithiumIon
        '
        Me.optLithiumIon.BackColor = System.Drawing.SystemColors.Control
        Me.optLithiumIon.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLithiumIon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLithiumIon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLithiumIon.Location = New System.Drawing.Point(372, -4)
        Me.optLithiumIon.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optLithiumIon.Name = "optLithiumIon"
        Me.optLithiumIon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLithiumIon.Size = New System.Drawing.Size(170, 34)
        Me.optLithiumIon.TabIndex = 2
        Me.optLithiumIon.TabStop = True
        Me.optLithiumIon.Text = "Lithium Ion"
        Me.ToolTip1.SetToolTip(Me.optLithiumIon, "Is this a Lithium Ion Battery?")
        Me.optLithiumIon.UseVisualStyleBackColor = False
        '
        'optLithiumAlloy
        '
        Me.optLithiumAlloy.BackColor = System.Drawing.SystemColors.Control
        Me.optLithiumAlloy.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLithiumAlloy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLithiumAlloy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLithiumAlloy.Location = New System.Drawing.Point(192, -4)
        Me.optLithiumAlloy.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optLithiumAlloy.Name = "optLithiumAlloy"
        Me.optLithiumAlloy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLithiumAlloy.Size = New System.Drawing.Size(186, 34)
        Me.optLithiumAlloy.TabIndex = 1
        Me.optLithiumAlloy.TabStop = True
        Me.optLithiumAlloy.Text = "Lithium Alloy"
        Me.ToolTip1.SetToolTip(Me.optLithiumAlloy, "Is this a Lithium Alloy Battery?")
        Me.optLithiumAlloy.UseVisualStyleBackColor = False
        '
        'optLithiumMetal
        '
        Me.optLithiumMetal.BackColor = System.Drawing.SystemColors.Control
        Me.optLithiumMetal.Checked = True
        Me.optLithiumMetal.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLithiumMetal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLithiumMetal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLithiumMetal.Location = New System.Drawing.Point(0, -4)
        Me.optLithiumMetal.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optLithiumMetal.Name = "optLithiumMetal"
        Me.optLithiumMetal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLithiumMetal.Size = New System.Drawing.Size(188, 34)
        Me.optLithiumMetal.TabIndex = 0
        Me.optLithiumMetal.TabStop = True
        Me.optLithiumMetal.Text = "Lithium Metal"
        Me.ToolTip1.SetToolTip(Me.optLithiumMetal, "Is this a Lithium Metal Battery?")
        Me.optLithiumMetal.UseVisualStyleBackColor = False
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.AutoSize = True
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(128, 92)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(66, 25)
        Me._lblLabel_2.TabIndex = 39
        Me._lblLabel_2.Tag = "0"
        Me._lblLabel_2.Text = "Type:"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(10, 48)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(183, 25)
        Me._lblLabel_1.TabIndex = 38
        Me._lblLabel_1.Tag = "0"
        Me._lblLabel_1.Text = "Cell/Battery Type:"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(4, 68)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(144, 26)
        Me._lblLabel_4.TabIndex = 42
        Me._lblLabel_4.Tag = "3"
        Me._lblLabel_4.Text = "# of Batteries"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(6, 24)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(142, 26)
        Me._lblLabel_3.TabIndex = 41
        Me._lblLabel_3.Tag = "1"
        Me._lblLabel_3.Text = "# of Cells"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_16
        '
        Me._lblLabel_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_16.Location = New System.Drawing.Point(12, 112)
        Me._lblLabel_16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_16.Name = "_lblLabel_16"
        Me._lblLabel_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_16.Size = New System.Drawing.Size(130, 26)
        Me._lblLabel_16.TabIndex = 40
        Me._lblLabel_16.Tag = "5"
        Me._lblLabel_16.Text = "Authority"
        Me._lblLabel_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLabelGramsCell
        '
        Me.lblLabelGramsCell.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabelGramsCell.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabelGramsCell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelGramsCell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabelGramsCell.Location = New System.Drawing.Point(258, 28)
        Me.lblLabelGramsCell.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLabelGramsCell.Name = "lblLabelGramsCell"
        Me.lblLabelGramsCell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelGramsCell.Size = New System.Drawing.Size(512, 26)
        Me.lblLabelGramsCell.TabIndex = 43
        Me.lblLabelGramsCell.Tag = "2"
        Me.lblLabelGramsCell.Text = "Grams of equivalent lithium content in each cell"
        Me.lblLabelGramsCell.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLabelGramsBattery
        '
        Me.lblLabelGramsBattery.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabelGramsBattery.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabelGramsBattery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelGramsBattery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabelGramsBattery.Location = New System.Drawing.Point(258, 68)
        Me.lblLabelGramsBattery.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLabelGramsBattery.Name = "lblLabelGramsBattery"
        Me.lblLabelGramsBattery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabelGramsBattery.Size = New System.Drawing.Size(512, 26)
        Me.lblLabelGramsBattery.TabIndex = 44
        Me.lblLabelGramsBattery.Tag = "4"
        Me.lblLabelGramsBattery.Text = "Grams of equivalent lithium content in each battery"
        Me.lblLabelGramsBattery.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkLithiumWaste
        '
        Me.chkLithiumWaste.BackColor = System.Drawing.SystemColors.Control
        Me.chkLithiumWaste.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLithiumWaste.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLithiumWaste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLithiumWaste.Location = New System.Drawing.Point(474, 200)
        Me.chkLithiumWaste.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkLithiumWaste.Name = "chkLithiumWaste"
        Me.chkLithiumWaste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLithiumWaste.Size = New System.Drawing.Size(392, 34)
        Me.chkLithiumWaste.TabIndex = 15
        Me.chkLithiumWaste.Text = "Waste battery or is being recycled."
        Me.ToolTip1.SetToolTip(Me.chkLithiumWaste, "Is this a waste or recycled battery.")
        Me.chkLithiumWaste.UseVisualStyleBackColor = False
        '
        'optCargo
        '
        Me.optCargo.BackColor = System.Drawing.SystemColors.Control
        Me.optCargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCargo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCargo.Location = New System.Drawing.Point(396, 276)
        Me.optCargo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optCargo.Name = "optCargo"
        Me.optCargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCargo.Size = New System.Drawing.Size(208, 34)
        Me.optCargo.TabIndex = 18
        Me.optCargo.TabStop = True
        Me.optCargo.Text = "Cargo Aircraft"
        Me.ToolTip1.SetToolTip(Me.optCargo, "Ship by Cargo Aircraft")
        Me.optCargo.UseVisualStyleBackColor = False
        '
        'optPassenger
        '
        Me.optPassenger.BackColor = System.Drawing.SystemColors.Control
        Me.optPassenger.Checked = True
        Me.optPassenger.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPassenger.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPassenger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPassenger.Location = New System.Drawing.Point(156, 276)
        Me.optPassenger.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optPassenger.Name = "optPassenger"
        Me.optPassenger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPassenger.Size = New System.Drawing.Size(242, 34)
        Me.optPassenger.TabIndex = 17
        Me.optPassenger.TabStop = True
        Me.optPassenger.Text = "Passenger Aircraft"
        Me.ToolTip1.SetToolTip(Me.optPassenger, "Ship by Passenger Aircraft")
        Me.optPassenger.UseVisualStyleBackColor = False
        '
        'cboNetWeight
        '
        Me.cboNetWeight.BackColor = System.Drawing.SystemColors.Window
        Me.cboNetWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNetWeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNetWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNetWeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNetWeight.Location = New System.Drawing.Point(776, 152)
        Me.cboNetWeight.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboNetWeight.Name = "cboNetWeight"
        Me.cboNetWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNetWeight.Size = New System.Drawing.Size(78, 32)
        Me.cboNetWeight.TabIndex = 13
        Me.cboNetWeight.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.cboNetWeight, "Select the Type of Net Weight for each Battery.")
        '
        'cboWeight
        '
        Me.cboWeight.BackColor = System.Drawing.SystemColors.Window
        Me.cboWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboWeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboWeight.Location = New System.Drawing.Point(268, 152)
        Me.cboWeight.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboWeight.Name = "cboWeight"
        Me.cboWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboWeight.Size = New System.Drawing.Size(78, 32)
        Me.cboWeight.TabIndex = 11
        Me.cboWeight.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.cboWeight, "Select the Type of Weight for this Package.")
        '
        'chkDamaged
        '
        Me.chkDamaged.BackColor = System.Drawing.SystemColors.Control
        Me.chkDamaged.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDamaged.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDamaged.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDamaged.Location = New System.Drawing.Point(156, 236)
        Me.chkDamaged.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkDamaged.Name = "chkDamaged"
        Me.chkDamaged.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDamaged.Size = New System.Drawing.Size(628, 34)
        Me.chkDamaged.TabIndex = 16
        Me.chkDamaged.Text = "This is a damaged battery with a potential of a short or fire."
        Me.ToolTip1.SetToolTip(Me.chkDamaged, "This is a damaged battery with a potential of a short or fire.")
        Me.chkDamaged.UseVisualStyleBackColor = False
        '
        'chkPrototype
        '
        Me.chkPrototype.BackColor = System.Drawing.SystemColors.Control
        Me.chkPrototype.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrototype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrototype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrototype.Location = New System.Drawing.Point(156, 200)
        Me.chkPrototype.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkPrototype.Name = "chkPrototype"
        Me.chkPrototype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPrototype.Size = New System.Drawing.Size(312, 34)
        Me.chkPrototype.TabIndex = 14
        Me.chkPrototype.Text = "This battery is a prototype."
        Me.ToolTip1.SetToolTip(Me.chkPrototype, "Is this battery is a prototype.")
        Me.chkPrototype.UseVisualStyleBackColor = False
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(360, 160)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(301, 25)
        Me._lblLabel_0.TabIndex = 46
        Me._lblLabel_0.Tag = "7"
        Me._lblLabel_0.Text = "Net Weight of Battery per Box"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me._lblLabel_0, "Total Gross Weight")
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.AutoSize = True
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(12, 160)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(144, 25)
        Me._lblLabel_7.TabIndex = 45
        Me._lblLabel_7.Tag = "6"
        Me._lblLabel_7.Text = "Gross Weight"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me._lblLabel_7, "Total Gross Weight")
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(22, 668)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(882, 34)
        Me.lblDetailStatus.TabIndex = 43
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fraBatteryOther
        '
        Me.fraBatteryOther.Controls.Add(Me.chkLithiumWaste)
        Me.fraBatteryOther.Controls.Add(Me.optCargo)
        Me.fraBatteryOther.Controls.Add(Me.optPassenger)
        Me.fraBatteryOther.Controls.Add(Me.cboNetWeight)
        Me.fraBatteryOther.Controls.Add(Me.cboWeight)
        Me.fraBatteryOther.Controls.Add(Me.txtContentCell)
        Me.fraBatteryOther.Controls.Add(Me.chkDamaged)
        Me.fraBatteryOther.Controls.Add(Me.chkPrototype)
        Me.fraBatteryOther.Controls.Add(Me.txtAuth)
        Me.fraBatteryOther.Controls.Add(Me.txtNumCells)
        Me.fraBatteryOther.Controls.Add(Me.txtNumBatteries)
        Me.fraBatteryOther.Controls.Add(Me.txtContentBattery)
        Me.fraBatteryOther.Controls.Add(Me.txtWeight)
        Me.fraBatteryOther.Controls.Add(Me.txtNetWeight)
        Me.fraBatteryOther.Controls.Add(Me._lblLabel_0)
        Me.fraBatteryOther.Controls.Add(Me._lblLabel_7)
        Me.fraBatteryOther.Controls.Add(Me._lblLabel_4)
        Me.fraBatteryOther.Controls.Add(Me._lblLabel_3)
        Me.fraBatteryOther.Controls.Add(Me._lblLabel_16)
        Me.fraBatteryOther.Controls.Add(Me.lblLabelGramsCell)
        Me.fraBatteryOther.Controls.Add(Me.lblLabelGramsBattery)
        Me.fraBatteryOther.Location = New System.Drawing.Point(18, 280)
        Me.fraBatteryOther.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraBatteryOther.Name = "fraBatteryOther"
        Me.fraBatteryOther.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraBatteryOther.Size = New System.Drawing.Size(886, 316)
        Me.fraBatteryOther.TabIndex = 41
        Me.fraBatteryOther.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(14, 92)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(886, 40)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Lithium Batteries"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizLithium
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(916, 720)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.fraBatteryType)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.fraBatteryOther)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizLithium"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Haz-Shipper Lithium Battery module.  This screen checks the regulations for compl" & _
                "iance when shipping lithium batteries.")
        Me._fraPanel_2.ResumeLayout(False)
        Me._fraPanel_2.PerformLayout()
        Me.fraBatteryType.ResumeLayout(False)
        Me.fraBatteryType.PerformLayout()
        Me._fraFrame_1.ResumeLayout(False)
        Me._fraFrame_0.ResumeLayout(False)
        Me.fraBatteryOther.ResumeLayout(False)
        Me.fraBatteryOther.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents lblModeDesc As System.Windows.Forms.Label
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents lblCustomerID As System.Windows.Forms.Label
	Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblRQ As System.Windows.Forms.Label
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
	Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
	Public WithEvents lblMaterial As System.Windows.Forms.Label
	Public WithEvents lblUNNum As System.Windows.Forms.Label
	Public WithEvents lblClass As System.Windows.Forms.Label
	Public WithEvents lblPkGroup As System.Windows.Forms.Label
	Public WithEvents txtContentCell As CyleNix.ctlDoubleBox
	Public WithEvents txtAuth As CyleNix.ctlTextBox
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents txtNumCells As CyleNix.ctlDoubleBox
	Public WithEvents txtNumBatteries As CyleNix.ctlDoubleBox
	Public WithEvents txtWeight As CyleNix.ctlDoubleBox
	Public WithEvents txtContentBattery As CyleNix.ctlDoubleBox
	Public WithEvents txtNetWeight As CyleNix.ctlDoubleBox
	Public WithEvents fraBatteryType As System.Windows.Forms.GroupBox
	Public WithEvents _fraFrame_2 As System.Windows.Forms.Panel
	Public WithEvents _fraFrame_1 As System.Windows.Forms.Panel
	Public WithEvents optPrimary As System.Windows.Forms.RadioButton
	Public WithEvents optSecondary As System.Windows.Forms.RadioButton
	Public WithEvents _fraFrame_0 As System.Windows.Forms.Panel
	Public WithEvents optLithiumIon As System.Windows.Forms.RadioButton
	Public WithEvents optLithiumAlloy As System.Windows.Forms.RadioButton
	Public WithEvents optLithiumMetal As System.Windows.Forms.RadioButton
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_16 As System.Windows.Forms.Label
	Public WithEvents lblLabelGramsCell As System.Windows.Forms.Label
	Public WithEvents lblLabelGramsBattery As System.Windows.Forms.Label
	Public WithEvents chkLithiumWaste As System.Windows.Forms.CheckBox
	Public WithEvents optCargo As System.Windows.Forms.RadioButton
	Public WithEvents optPassenger As System.Windows.Forms.RadioButton
	Public WithEvents cboNetWeight As System.Windows.Forms.ComboBox
	Public WithEvents cboWeight As System.Windows.Forms.ComboBox
	Public WithEvents chkDamaged As System.Windows.Forms.CheckBox
	Public WithEvents chkPrototype As System.Windows.Forms.CheckBox
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents fraBatteryOther As System.Windows.Forms.GroupBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
#End Region
End Class
