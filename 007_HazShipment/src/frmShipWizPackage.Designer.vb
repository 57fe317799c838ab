Partial Class frmShipWizPackage
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizPackage))
        Me.cmdInnerLimits = New System.Windows.Forms.Button()
        Me.cmdInnerCalc = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboWeight = New System.Windows.Forms.ComboBox()
        Me.optShip17313 = New System.Windows.Forms.RadioButton()
        Me.optAirCargo = New System.Windows.Forms.RadioButton()
        Me.optShipNonBulk = New System.Windows.Forms.RadioButton()
        Me.optShipExc = New System.Windows.Forms.RadioButton()
        Me.optShip1734 = New System.Windows.Forms.RadioButton()
        Me.chkOverPacked = New System.Windows.Forms.CheckBox()
        Me.optLTDQTY = New System.Windows.Forms.RadioButton()
        Me.lblNumOverPacks = New System.Windows.Forms.Label()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me.lblTotalVolume = New System.Windows.Forms.Label()
        Me.lblToUnits = New System.Windows.Forms.Label()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdReminder = New System.Windows.Forms.Button()
        Me.txtQty = New CyleNix.ctlDoubleBox()
        Me.txtInnerQty = New CyleNix.ctlDoubleBox()
        Me.cboInnerPackID = New CyleNix.ctlComboBox()
        Me.cboUnitsAbbr = New CyleNix.ctlComboBox()
        Me.txtChemicalWeight = New CyleNix.ctlDoubleBox()
        Me.txtRate = New CyleNix.ctlDoubleBox()
        Me.txtCharges = New CyleNix.ctlDoubleBox()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.txtOverPackMarkings = New CyleNix.ctlTextBox()
        Me.txtWeight = New CyleNix.ctlDoubleBox()
        Me.txtOuterQty = New CyleNix.ctlDoubleBox()
        Me.cboOuterPackID = New CyleNix.ctlComboBox()
        Me.cboOverPackedID = New CyleNix.ctlComboBox()
        Me.txtNumOverPacks = New CyleNix.ctlDoubleBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.optExcepted = New System.Windows.Forms.RadioButton()
        Me.txtVolume = New CyleNix.ctlDoubleBox()
        Me.chkNORQ = New System.Windows.Forms.CheckBox()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me.lblPkGroup = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me._lblLabel_12 = New System.Windows.Forms.Label()
        Me._lblLabel_11 = New System.Windows.Forms.Label()
        Me.lblRQ = New System.Windows.Forms.Label()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me.lblModeDesc = New System.Windows.Forms.Label()
        Me.lblCustomerID = New System.Windows.Forms.Label()
        Me.lblUNNum = New System.Windows.Forms.Label()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.lblCharges = New System.Windows.Forms.Label()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.lblChemicalWeight = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._fraPanel_1 = New System.Windows.Forms.GroupBox()
        Me.lblAirCargo = New System.Windows.Forms.Label()
        Me.cboTank = New System.Windows.Forms.ComboBox()
        Me.cboIBC = New System.Windows.Forms.ComboBox()
        Me.cboPacking = New System.Windows.Forms.ComboBox()
        Me.lblOverPacked = New System.Windows.Forms.Label()
        Me.lblOverPackMarkings = New System.Windows.Forms.Label()
        Me.lblExceptions = New System.Windows.Forms.Label()
        Me.lblNonBulk = New System.Windows.Forms.Label()
        Me._lblLabel_9 = New System.Windows.Forms.Label()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._fraPanel_0 = New System.Windows.Forms.GroupBox()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me.lblVolume = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me._fraPanel_2.SuspendLayout()
        Me._fraPanel_1.SuspendLayout()
        Me._fraPanel_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdInnerLimits
        '
        Me.cmdInnerLimits.Location = New System.Drawing.Point(584, 64)
        Me.cmdInnerLimits.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdInnerLimits.Name = "cmdInnerLimits"
        Me.cmdInnerLimits.Size = New System.Drawing.Size(138, 40)
        Me.cmdInnerLimits.TabIndex = 3
        Me.cmdInnerLimits.Text = "&Inner Limits"
        Me.ToolTip1.SetToolTip(Me.cmdInnerLimits, "Display Inner Limits for all Available Inner Receptacles.")
        '
        'cmdInnerCalc
        '
        Me.cmdInnerCalc.Location = New System.Drawing.Point(320, 110)
        Me.cmdInnerCalc.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdInnerCalc.Name = "cmdInnerCalc"
        Me.cmdInnerCalc.Size = New System.Drawing.Size(138, 38)
        Me.cmdInnerCalc.TabIndex = 8
        Me.cmdInnerCalc.Text = "Ca&lculator"
        Me.ToolTip1.SetToolTip(Me.cmdInnerCalc, "Inner Receptacle Calculator.")
        '
        'cboWeight
        '
        Me.cboWeight.BackColor = System.Drawing.SystemColors.Window
        Me.cboWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboWeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboWeight.Location = New System.Drawing.Point(780, 72)
        Me.cboWeight.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboWeight.Name = "cboWeight"
        Me.cboWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboWeight.Size = New System.Drawing.Size(78, 32)
        Me.cboWeight.TabIndex = 15
        Me.cboWeight.Tag = "9"
        Me.ToolTip1.SetToolTip(Me.cboWeight, "Select the Type of Weight for this Package.")
        '
        'optShip17313
        '
        Me.optShip17313.BackColor = System.Drawing.SystemColors.Control
        Me.optShip17313.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShip17313.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShip17313.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShip17313.Location = New System.Drawing.Point(480, 184)
        Me.optShip17313.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optShip17313.Name = "optShip17313"
        Me.optShip17313.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShip17313.Size = New System.Drawing.Size(430, 32)
        Me.optShip17313.TabIndex = 24
        Me.optShip17313.TabStop = True
        Me.optShip17313.Text = "Are you shipping 173.13? (exceptions)"
        Me.ToolTip1.SetToolTip(Me.optShip17313, "Shipping 173.13?")
        Me.optShip17313.UseVisualStyleBackColor = False
        '
        'optAirCargo
        '
        Me.optAirCargo.BackColor = System.Drawing.SystemColors.Control
        Me.optAirCargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAirCargo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAirCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAirCargo.Location = New System.Drawing.Point(544, 128)
        Me.optAirCargo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optAirCargo.Name = "optAirCargo"
        Me.optAirCargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAirCargo.Size = New System.Drawing.Size(178, 34)
        Me.optAirCargo.TabIndex = 20
        Me.optAirCargo.TabStop = True
        Me.optAirCargo.Text = "Cargo"
        Me.ToolTip1.SetToolTip(Me.optAirCargo, "Shipping by Bulk?")
        Me.optAirCargo.UseVisualStyleBackColor = False
        '
        'optShipNonBulk
        '
        Me.optShipNonBulk.BackColor = System.Drawing.SystemColors.Control
        Me.optShipNonBulk.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShipNonBulk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShipNonBulk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShipNonBulk.Location = New System.Drawing.Point(280, 128)
        Me.optShipNonBulk.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optShipNonBulk.Name = "optShipNonBulk"
        Me.optShipNonBulk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShipNonBulk.Size = New System.Drawing.Size(220, 32)
        Me.optShipNonBulk.TabIndex = 18
        Me.optShipNonBulk.TabStop = True
        Me.optShipNonBulk.Text = "NonBulk: SPEC"
        Me.ToolTip1.SetToolTip(Me.optShipNonBulk, "Shipping by Non Bulk?")
        Me.optShipNonBulk.UseVisualStyleBackColor = False
        '
        'optShipExc
        '
        Me.optShipExc.BackColor = System.Drawing.SystemColors.Control
        Me.optShipExc.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShipExc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShipExc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShipExc.Location = New System.Drawing.Point(16, 128)
        Me.optShipExc.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optShipExc.Name = "optShipExc"
        Me.optShipExc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShipExc.Size = New System.Drawing.Size(260, 30)
        Me.optShipExc.TabIndex = 16
        Me.optShipExc.TabStop = True
        Me.optShipExc.Text = "Exception Non-SPEC"
        Me.ToolTip1.SetToolTip(Me.optShipExc, "Shipping by Exception (LTD QTY)?")
        Me.optShipExc.UseVisualStyleBackColor = False
        '
        'optShip1734
        '
        Me.optShip1734.BackColor = System.Drawing.SystemColors.Control
        Me.optShip1734.Cursor = System.Windows.Forms.Cursors.Default
        Me.optShip1734.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optShip1734.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optShip1734.Location = New System.Drawing.Point(16, 184)
        Me.optShip1734.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optShip1734.Name = "optShip1734"
        Me.optShip1734.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optShip1734.Size = New System.Drawing.Size(470, 32)
        Me.optShip1734.TabIndex = 23
        Me.optShip1734.TabStop = True
        Me.optShip1734.Text = "Are you shipping 173.4? (small quantitites)"
        Me.ToolTip1.SetToolTip(Me.optShip1734, "Are you shipping 173.4? (small quantities)")
        Me.optShip1734.UseVisualStyleBackColor = False
        '
        'chkOverPacked
        '
        Me.chkOverPacked.BackColor = System.Drawing.SystemColors.Control
        Me.chkOverPacked.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOverPacked.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverPacked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOverPacked.Location = New System.Drawing.Point(16, 270)
        Me.chkOverPacked.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkOverPacked.Name = "chkOverPacked"
        Me.chkOverPacked.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOverPacked.Size = New System.Drawing.Size(172, 32)
        Me.chkOverPacked.TabIndex = 27
        Me.chkOverPacked.Text = "Overpacked"
        Me.ToolTip1.SetToolTip(Me.chkOverPacked, "Is this package overpacked?")
        Me.chkOverPacked.UseVisualStyleBackColor = False
        '
        'optLTDQTY
        '
        Me.optLTDQTY.BackColor = System.Drawing.SystemColors.Control
        Me.optLTDQTY.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLTDQTY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLTDQTY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLTDQTY.Location = New System.Drawing.Point(16, 184)
        Me.optLTDQTY.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optLTDQTY.Name = "optLTDQTY"
        Me.optLTDQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLTDQTY.Size = New System.Drawing.Size(150, 32)
        Me.optLTDQTY.TabIndex = 22
        Me.optLTDQTY.TabStop = True
        Me.optLTDQTY.Text = "LTD QTY"
        Me.ToolTip1.SetToolTip(Me.optLTDQTY, "Shipping by Limited Quantity.")
        Me.optLTDQTY.UseVisualStyleBackColor = False
        Me.optLTDQTY.Visible = False
        '
        'lblNumOverPacks
        '
        Me.lblNumOverPacks.AutoSize = True
        Me.lblNumOverPacks.BackColor = System.Drawing.SystemColors.Control
        Me.lblNumOverPacks.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNumOverPacks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumOverPacks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumOverPacks.Location = New System.Drawing.Point(766, 270)
        Me.lblNumOverPacks.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblNumOverPacks.Name = "lblNumOverPacks"
        Me.lblNumOverPacks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNumOverPacks.Size = New System.Drawing.Size(27, 25)
        Me.lblNumOverPacks.TabIndex = 59
        Me.lblNumOverPacks.Tag = "11"
        Me.lblNumOverPacks.Text = "X"
        Me.lblNumOverPacks.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblNumOverPacks, "# Of OverPacks")
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.AutoSize = True
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(602, 40)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(299, 25)
        Me._lblLabel_7.TabIndex = 38
        Me._lblLabel_7.Tag = "9"
        Me._lblLabel_7.Text = "Total Gross Weight / Package"
        Me.ToolTip1.SetToolTip(Me._lblLabel_7, "Total Gross Weight")
        '
        'lblTotalVolume
        '
        Me.lblTotalVolume.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotalVolume.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalVolume.Location = New System.Drawing.Point(322, 152)
        Me.lblTotalVolume.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTotalVolume.Name = "lblTotalVolume"
        Me.lblTotalVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalVolume.Size = New System.Drawing.Size(94, 40)
        Me.lblTotalVolume.TabIndex = 6
        Me.lblTotalVolume.Tag = "2"
        Me.lblTotalVolume.Text = "0.00"
        Me.ToolTip1.SetToolTip(Me.lblTotalVolume, "Total Volume for the Inner Receptacle.")
        '
        'lblToUnits
        '
        Me.lblToUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblToUnits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblToUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToUnits.Location = New System.Drawing.Point(422, 152)
        Me.lblToUnits.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblToUnits.Name = "lblToUnits"
        Me.lblToUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToUnits.Size = New System.Drawing.Size(52, 40)
        Me.lblToUnits.TabIndex = 7
        Me.lblToUnits.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.lblToUnits, "Total Volume Units for this Material.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(216, 710)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 32
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return the the last Hazardous Materials Screen.")
        '
        'cmdReminder
        '
        Me.cmdReminder.Location = New System.Drawing.Point(736, 24)
        Me.cmdReminder.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdReminder.Name = "cmdReminder"
        Me.cmdReminder.Size = New System.Drawing.Size(138, 42)
        Me.cmdReminder.TabIndex = 4
        Me.cmdReminder.Text = "Limits &Rem."
        Me.ToolTip1.SetToolTip(Me.cmdReminder, "Display the Inner Limits Reminder Screen.")
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtQty.CustomFormat = ""
        Me.txtQty.DecimalPlaces = 0
        Me.txtQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtQty.FocusSelect = False
        Me.txtQty.Location = New System.Drawing.Point(16, 152)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtQty.MaxValue = 9999.0R
        Me.txtQty.MinValue = 0R
        Me.txtQty.MoneyFormat = False
        Me.txtQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtQty.Name = "txtQty"
        Me.txtQty.SelText = ""
        Me.txtQty.Size = New System.Drawing.Size(114, 32)
        Me.txtQty.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtQty.SpinChange = 1.0R
        Me.txtQty.TabIndex = 6
        Me.txtQty.Tag = "3"
        Me.txtQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtQty, "Enter the amount in each Inner Receptacle.  Enter ""0"" for a container containing" &
        " residue only.")
        Me.txtQty.Value = 0.0R
        '
        'txtInnerQty
        '
        Me.txtInnerQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtInnerQty.CustomFormat = ""
        Me.txtInnerQty.DecimalPlaces = 0
        Me.txtInnerQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtInnerQty.FocusSelect = False
        Me.txtInnerQty.Location = New System.Drawing.Point(16, 64)
        Me.txtInnerQty.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtInnerQty.MaxValue = 9999.0R
        Me.txtInnerQty.MinValue = 0R
        Me.txtInnerQty.MoneyFormat = False
        Me.txtInnerQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtInnerQty.Name = "txtInnerQty"
        Me.txtInnerQty.SelText = ""
        Me.txtInnerQty.Size = New System.Drawing.Size(82, 32)
        Me.txtInnerQty.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtInnerQty.SpinChange = 1.0R
        Me.txtInnerQty.TabIndex = 1
        Me.txtInnerQty.Tag = "1"
        Me.txtInnerQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtInnerQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtInnerQty, "Enter the # of Inner Receptacles.")
        Me.txtInnerQty.Value = 0.0R
        '
        'cboInnerPackID
        '
        Me.cboInnerPackID.AutoSearch = CyleNix.clsControls.AutoSearchType.asMultiColumn
        Me.cboInnerPackID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboInnerPackID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboInnerPackID.BackColorSel = System.Drawing.Color.Empty
        Me.cboInnerPackID.BranchCol = 0
        Me.cboInnerPackID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.dcCenterAlign}
        Me.cboInnerPackID.ColDelim = ""
        Me.cboInnerPackID.Cols = 1
        Me.cboInnerPackID.ColWidths = Nothing
        Me.cboInnerPackID.DataSource = CType(resources.GetObject("cboInnerPackID.DataSource"), Object)
        Me.cboInnerPackID.FocusSelect = True
        Me.cboInnerPackID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboInnerPackID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboInnerPackID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboInnerPackID.HeaderText = Nothing
        Me.cboInnerPackID.ListBoxHeight = 0
        Me.cboInnerPackID.ListBoxWidth = 0
        Me.cboInnerPackID.ListIndex = -1
        Me.cboInnerPackID.Location = New System.Drawing.Point(104, 64)
        Me.cboInnerPackID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboInnerPackID.MaxLength = 0
        Me.cboInnerPackID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboInnerPackID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboInnerPackID.Name = "cboInnerPackID"
        Me.cboInnerPackID.RowHiLite = False
        Me.cboInnerPackID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboInnerPackID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.ssNoScrollBars
        Me.cboInnerPackID.ShowColumnHeader = True
        Me.cboInnerPackID.Size = New System.Drawing.Size(474, 32)
        Me.cboInnerPackID.Style = CyleNix.ctlComboBox.StyleType.lbDropdownList
        Me.cboInnerPackID.TabIndex = 2
        Me.cboInnerPackID.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cboInnerPackID, "Select the Inner Receptacle for this Material.")
        Me.cboInnerPackID.ToolTip = ""
        Me.cboInnerPackID.ValueCol = 0
        '
        'cboUnitsAbbr
        '
        Me.cboUnitsAbbr.AutoSearch = CyleNix.clsControls.AutoSearchType.asMultiColumn
        Me.cboUnitsAbbr.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BackColorFixed = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BackColorSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BranchCol = 0
        Me.cboUnitsAbbr.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.dcCenterAlign}
        Me.cboUnitsAbbr.ColDelim = ""
        Me.cboUnitsAbbr.Cols = 1
        Me.cboUnitsAbbr.ColWidths = Nothing
        Me.cboUnitsAbbr.DataSource = CType(resources.GetObject("cboUnitsAbbr.DataSource"), Object)
        Me.cboUnitsAbbr.FocusSelect = True
        Me.cboUnitsAbbr.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ForeColorSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.HeaderText = Nothing
        Me.cboUnitsAbbr.ListBoxHeight = 0
        Me.cboUnitsAbbr.ListBoxWidth = 0
        Me.cboUnitsAbbr.ListIndex = -1
        Me.cboUnitsAbbr.Location = New System.Drawing.Point(144, 152)
        Me.cboUnitsAbbr.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboUnitsAbbr.MaxLength = 0
        Me.cboUnitsAbbr.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboUnitsAbbr.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboUnitsAbbr.Name = "cboUnitsAbbr"
        Me.cboUnitsAbbr.RowHiLite = False
        Me.cboUnitsAbbr.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.ssNoScrollBars
        Me.cboUnitsAbbr.ShowColumnHeader = True
        Me.cboUnitsAbbr.Size = New System.Drawing.Size(146, 32)
        Me.cboUnitsAbbr.Style = CyleNix.ctlComboBox.StyleType.lbDropdownList
        Me.cboUnitsAbbr.TabIndex = 7
        Me.cboUnitsAbbr.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cboUnitsAbbr, "Select the Units to be Shipped.")
        Me.cboUnitsAbbr.ToolTip = ""
        Me.cboUnitsAbbr.ValueCol = 0
        '
        'txtChemicalWeight
        '
        Me.txtChemicalWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtChemicalWeight.CustomFormat = ""
        Me.txtChemicalWeight.DecimalPlaces = 0
        Me.txtChemicalWeight.FillColor = System.Drawing.SystemColors.Window
        Me.txtChemicalWeight.FocusSelect = False
        Me.txtChemicalWeight.Location = New System.Drawing.Point(488, 152)
        Me.txtChemicalWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtChemicalWeight.MaxValue = 99999.0R
        Me.txtChemicalWeight.MinValue = 0R
        Me.txtChemicalWeight.MoneyFormat = False
        Me.txtChemicalWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtChemicalWeight.Name = "txtChemicalWeight"
        Me.txtChemicalWeight.SelText = ""
        Me.txtChemicalWeight.Size = New System.Drawing.Size(114, 32)
        Me.txtChemicalWeight.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtChemicalWeight.SpinChange = 1.0R
        Me.txtChemicalWeight.TabIndex = 9
        Me.txtChemicalWeight.Tag = "4"
        Me.txtChemicalWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtChemicalWeight.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtChemicalWeight, "Enter the Weight of the Material.  Determines RQ.")
        Me.txtChemicalWeight.Value = 0.0R
        '
        'txtRate
        '
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRate.CustomFormat = ""
        Me.txtRate.DecimalPlaces = 0
        Me.txtRate.FillColor = System.Drawing.SystemColors.Window
        Me.txtRate.FocusSelect = False
        Me.txtRate.Location = New System.Drawing.Point(704, 104)
        Me.txtRate.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtRate.MaxValue = 0.0R
        Me.txtRate.MinValue = 0R
        Me.txtRate.MoneyFormat = False
        Me.txtRate.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtRate.Name = "txtRate"
        Me.txtRate.SelText = ""
        Me.txtRate.Size = New System.Drawing.Size(162, 32)
        Me.txtRate.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtRate.SpinChange = 1.0R
        Me.txtRate.TabIndex = 10
        Me.txtRate.Tag = "5"
        Me.txtRate.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtRate, "Enter the Rate for this Material.")
        Me.txtRate.Value = 0.0R
        '
        'txtCharges
        '
        Me.txtCharges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCharges.CustomFormat = ""
        Me.txtCharges.DecimalPlaces = 0
        Me.txtCharges.FillColor = System.Drawing.SystemColors.Window
        Me.txtCharges.FocusSelect = False
        Me.txtCharges.Location = New System.Drawing.Point(704, 152)
        Me.txtCharges.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtCharges.MaxValue = 0.0R
        Me.txtCharges.MinValue = 0R
        Me.txtCharges.MoneyFormat = False
        Me.txtCharges.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.SelText = ""
        Me.txtCharges.Size = New System.Drawing.Size(162, 32)
        Me.txtCharges.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtCharges.SpinChange = 1.0R
        Me.txtCharges.TabIndex = 11
        Me.txtCharges.Tag = "6"
        Me.txtCharges.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtCharges.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtCharges, "Enter the Charges for this Material.")
        Me.txtCharges.Value = 0.0R
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 710)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 31
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'txtOverPackMarkings
        '
        Me.txtOverPackMarkings.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtOverPackMarkings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOverPackMarkings.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csUpper
        Me.txtOverPackMarkings.CharacterTable = ""
        Me.txtOverPackMarkings.FillChar = "_"
        Me.txtOverPackMarkings.FocusSelect = False
        Me.txtOverPackMarkings.Location = New System.Drawing.Point(312, 310)
        Me.txtOverPackMarkings.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtOverPackMarkings.Mask = ""
        Me.txtOverPackMarkings.MaskChars = Nothing
        Me.txtOverPackMarkings.MaxCharacters = 0
        Me.txtOverPackMarkings.MaxLength = 0
        Me.txtOverPackMarkings.MultiLine = False
        Me.txtOverPackMarkings.Name = "txtOverPackMarkings"
        Me.txtOverPackMarkings.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtOverPackMarkings.SelLength = 0
        Me.txtOverPackMarkings.SelStart = 0
        Me.txtOverPackMarkings.SelText = ""
        Me.txtOverPackMarkings.Size = New System.Drawing.Size(554, 32)
        Me.txtOverPackMarkings.TabIndex = 30
        Me.txtOverPackMarkings.Tag = "12"
        Me.txtOverPackMarkings.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtOverPackMarkings.TextLength = 0
        Me.txtOverPackMarkings.TextRaw = ""
        Me.txtOverPackMarkings.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtOverPackMarkings, "Enter all Overpack Identification Marks (Optional).")
        Me.txtOverPackMarkings.UseFillChar = False
        '
        'txtWeight
        '
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtWeight.CustomFormat = ""
        Me.txtWeight.DecimalPlaces = 0
        Me.txtWeight.FillColor = System.Drawing.SystemColors.Window
        Me.txtWeight.FocusSelect = False
        Me.txtWeight.Location = New System.Drawing.Point(668, 72)
        Me.txtWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtWeight.MaxValue = 9999.0R
        Me.txtWeight.MinValue = 0R
        Me.txtWeight.MoneyFormat = False
        Me.txtWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.SelText = ""
        Me.txtWeight.Size = New System.Drawing.Size(106, 32)
        Me.txtWeight.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtWeight.SpinChange = 1.0R
        Me.txtWeight.TabIndex = 14
        Me.txtWeight.Tag = "9"
        Me.txtWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtWeight.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtWeight, "Enter the Gross Weight of each package.")
        Me.txtWeight.Value = 0.0R
        '
        'txtOuterQty
        '
        Me.txtOuterQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOuterQty.CustomFormat = ""
        Me.txtOuterQty.DecimalPlaces = 0
        Me.txtOuterQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtOuterQty.FocusSelect = False
        Me.txtOuterQty.Location = New System.Drawing.Point(16, 72)
        Me.txtOuterQty.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtOuterQty.MaxValue = 9999.0R
        Me.txtOuterQty.MinValue = 0R
        Me.txtOuterQty.MoneyFormat = False
        Me.txtOuterQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtOuterQty.Name = "txtOuterQty"
        Me.txtOuterQty.SelText = ""
        Me.txtOuterQty.Size = New System.Drawing.Size(82, 32)
        Me.txtOuterQty.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtOuterQty.SpinChange = 1.0R
        Me.txtOuterQty.TabIndex = 12
        Me.txtOuterQty.Tag = "7"
        Me.txtOuterQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtOuterQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtOuterQty, "Enter the # of Packages.")
        Me.txtOuterQty.Value = 0.0R
        '
        'cboOuterPackID
        '
        Me.cboOuterPackID.AutoSearch = CyleNix.clsControls.AutoSearchType.asMultiColumn
        Me.cboOuterPackID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboOuterPackID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboOuterPackID.BackColorSel = System.Drawing.Color.Empty
        Me.cboOuterPackID.BranchCol = 0
        Me.cboOuterPackID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.dcCenterAlign}
        Me.cboOuterPackID.ColDelim = ""
        Me.cboOuterPackID.Cols = 1
        Me.cboOuterPackID.ColWidths = Nothing
        Me.cboOuterPackID.DataSource = CType(resources.GetObject("cboOuterPackID.DataSource"), Object)
        Me.cboOuterPackID.FocusSelect = True
        Me.cboOuterPackID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboOuterPackID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboOuterPackID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboOuterPackID.HeaderText = Nothing
        Me.cboOuterPackID.ListBoxHeight = 0
        Me.cboOuterPackID.ListBoxWidth = 0
        Me.cboOuterPackID.ListIndex = -1
        Me.cboOuterPackID.Location = New System.Drawing.Point(104, 72)
        Me.cboOuterPackID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboOuterPackID.MaxLength = 0
        Me.cboOuterPackID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboOuterPackID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboOuterPackID.Name = "cboOuterPackID"
        Me.cboOuterPackID.RowHiLite = False
        Me.cboOuterPackID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboOuterPackID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.ssNoScrollBars
        Me.cboOuterPackID.ShowColumnHeader = True
        Me.cboOuterPackID.Size = New System.Drawing.Size(554, 32)
        Me.cboOuterPackID.Style = CyleNix.ctlComboBox.StyleType.lbDropdownList
        Me.cboOuterPackID.TabIndex = 13
        Me.cboOuterPackID.Tag = "8"
        Me.ToolTip1.SetToolTip(Me.cboOuterPackID, "Select the Type of Outer Packaging.")
        Me.cboOuterPackID.ToolTip = ""
        Me.cboOuterPackID.ValueCol = 0
        '
        'cboOverPackedID
        '
        Me.cboOverPackedID.AutoSearch = CyleNix.clsControls.AutoSearchType.asMultiColumn
        Me.cboOverPackedID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboOverPackedID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboOverPackedID.BackColorSel = System.Drawing.Color.Empty
        Me.cboOverPackedID.BranchCol = 0
        Me.cboOverPackedID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.dcCenterAlign}
        Me.cboOverPackedID.ColDelim = ""
        Me.cboOverPackedID.Cols = 1
        Me.cboOverPackedID.ColWidths = Nothing
        Me.cboOverPackedID.DataSource = CType(resources.GetObject("cboOverPackedID.DataSource"), Object)
        Me.cboOverPackedID.FocusSelect = True
        Me.cboOverPackedID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboOverPackedID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboOverPackedID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboOverPackedID.HeaderText = Nothing
        Me.cboOverPackedID.ListBoxHeight = 0
        Me.cboOverPackedID.ListBoxWidth = 0
        Me.cboOverPackedID.ListIndex = -1
        Me.cboOverPackedID.Location = New System.Drawing.Point(416, 262)
        Me.cboOverPackedID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboOverPackedID.MaxLength = 0
        Me.cboOverPackedID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboOverPackedID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboOverPackedID.Name = "cboOverPackedID"
        Me.cboOverPackedID.RowHiLite = False
        Me.cboOverPackedID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboOverPackedID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.ssNoScrollBars
        Me.cboOverPackedID.ShowColumnHeader = True
        Me.cboOverPackedID.Size = New System.Drawing.Size(338, 32)
        Me.cboOverPackedID.Style = CyleNix.ctlComboBox.StyleType.lbDropdownList
        Me.cboOverPackedID.TabIndex = 28
        Me.cboOverPackedID.Tag = "10"
        Me.ToolTip1.SetToolTip(Me.cboOverPackedID, "Select the Overpack Type.")
        Me.cboOverPackedID.ToolTip = ""
        Me.cboOverPackedID.ValueCol = 0
        '
        'txtNumOverPacks
        '
        Me.txtNumOverPacks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNumOverPacks.CustomFormat = ""
        Me.txtNumOverPacks.DecimalPlaces = 0
        Me.txtNumOverPacks.FillColor = System.Drawing.SystemColors.Window
        Me.txtNumOverPacks.FocusSelect = False
        Me.txtNumOverPacks.Location = New System.Drawing.Point(792, 262)
        Me.txtNumOverPacks.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtNumOverPacks.MaxValue = 9999.0R
        Me.txtNumOverPacks.MinValue = 0R
        Me.txtNumOverPacks.MoneyFormat = False
        Me.txtNumOverPacks.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtNumOverPacks.Name = "txtNumOverPacks"
        Me.txtNumOverPacks.SelText = ""
        Me.txtNumOverPacks.Size = New System.Drawing.Size(82, 32)
        Me.txtNumOverPacks.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtNumOverPacks.SpinChange = 1.0R
        Me.txtNumOverPacks.TabIndex = 29
        Me.txtNumOverPacks.Tag = "11"
        Me.txtNumOverPacks.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNumOverPacks.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtNumOverPacks, "Enter the # of OverPacked Packages.")
        Me.txtNumOverPacks.Value = 0.0R
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(376, 710)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 33
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(536, 710)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 34
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the final shipment screen.")
        '
        'optExcepted
        '
        Me.optExcepted.BackColor = System.Drawing.SystemColors.Control
        Me.optExcepted.Cursor = System.Windows.Forms.Cursors.Default
        Me.optExcepted.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optExcepted.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optExcepted.Location = New System.Drawing.Point(16, 224)
        Me.optExcepted.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.optExcepted.Name = "optExcepted"
        Me.optExcepted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optExcepted.Size = New System.Drawing.Size(444, 32)
        Me.optExcepted.TabIndex = 25
        Me.optExcepted.TabStop = True
        Me.optExcepted.Text = "Are you shipping Excepted Quantities?"
        Me.ToolTip1.SetToolTip(Me.optExcepted, "Are you shipping Excepted Quantities?")
        Me.optExcepted.UseVisualStyleBackColor = False
        '
        'txtVolume
        '
        Me.txtVolume.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVolume.CustomFormat = ""
        Me.txtVolume.DecimalPlaces = 0
        Me.txtVolume.FillColor = System.Drawing.SystemColors.Window
        Me.txtVolume.FocusSelect = False
        Me.txtVolume.Location = New System.Drawing.Point(490, 152)
        Me.txtVolume.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtVolume.MaxValue = 99999.0R
        Me.txtVolume.MinValue = 0R
        Me.txtVolume.MoneyFormat = False
        Me.txtVolume.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.SelText = ""
        Me.txtVolume.Size = New System.Drawing.Size(114, 32)
        Me.txtVolume.Spin = CyleNix.clsControls.SpinType.DigitSpin
        Me.txtVolume.SpinChange = 1.0R
        Me.txtVolume.TabIndex = 9
        Me.txtVolume.Tag = "4"
        Me.txtVolume.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtVolume.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtVolume, "Enter the volume of the material in Liters.")
        Me.txtVolume.Value = 0.0R
        '
        'chkNORQ
        '
        Me.chkNORQ.BackColor = System.Drawing.SystemColors.Control
        Me.chkNORQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNORQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNORQ.ForeColor = System.Drawing.Color.Red
        Me.chkNORQ.Location = New System.Drawing.Point(738, 68)
        Me.chkNORQ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkNORQ.Name = "chkNORQ"
        Me.chkNORQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNORQ.Size = New System.Drawing.Size(134, 32)
        Me.chkNORQ.TabIndex = 5
        Me.chkNORQ.Text = "No RQ"
        Me.ToolTip1.SetToolTip(Me.chkNORQ, "No Reportable Quantity (RQ) Required.")
        Me.chkNORQ.UseVisualStyleBackColor = False
        Me.chkNORQ.Visible = False
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_12)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_11)
        Me._fraPanel_2.Controls.Add(Me.lblRQ)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_10)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_8)
        Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
        Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
        Me._fraPanel_2.Controls.Add(Me.lblUNNum)
        Me._fraPanel_2.Controls.Add(Me.lblMaterial)
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(904, 84)
        Me._fraPanel_2.TabIndex = 63
        Me._fraPanel_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me._fraPanel_2, "Build the inner packaging and out packaging for this material(s).  You can also ov" &
        "erpack this item at this point via the overpack selection at the bottom of the s" &
        "creen.")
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
        Me.lblPkGroup.TabIndex = 50
        Me.lblPkGroup.Text = "III"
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
        Me.lblClass.TabIndex = 49
        Me.lblClass.Text = "2.22/2.22/2.22"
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
        Me._lblLabel_12.TabIndex = 48
        Me._lblLabel_12.Text = "PG"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_11
        '
        Me._lblLabel_11.AutoSize = True
        Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_11.Location = New System.Drawing.Point(424, 22)
        Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(0)
        Me._lblLabel_11.Name = "_lblLabel_11"
        Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_11.Size = New System.Drawing.Size(67, 26)
        Me._lblLabel_11.TabIndex = 47
        Me._lblLabel_11.Text = "Class"
        Me._lblLabel_11.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblRQ.TabIndex = 46
        Me.lblRQ.Text = "RQ"
        Me.lblRQ.Visible = False
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = True
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(264, 48)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(66, 26)
        Me._lblLabel_10.TabIndex = 45
        Me._lblLabel_10.Text = "Mode"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = True
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(6, 48)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(107, 26)
        Me._lblLabel_8.TabIndex = 44
        Me._lblLabel_8.Text = "Customer"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblModeDesc.TabIndex = 43
        Me.lblModeDesc.Text = "Mode Description"
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(120, 50)
        Me.lblCustomerID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(130, 26)
        Me.lblCustomerID.TabIndex = 42
        Me.lblCustomerID.Text = "Customer"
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
        Me.lblUNNum.TabIndex = 40
        Me.lblUNNum.Text = "UN1090"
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
        Me.lblMaterial.TabIndex = 39
        Me.lblMaterial.Text = "Material Name"
        '
        'lblCharges
        '
        Me.lblCharges.AutoSize = True
        Me.lblCharges.BackColor = System.Drawing.SystemColors.Control
        Me.lblCharges.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCharges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCharges.Location = New System.Drawing.Point(616, 160)
        Me.lblCharges.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCharges.Name = "lblCharges"
        Me.lblCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCharges.Size = New System.Drawing.Size(93, 25)
        Me.lblCharges.TabIndex = 57
        Me.lblCharges.Tag = "6"
        Me.lblCharges.Text = "Charges"
        Me.lblCharges.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.BackColor = System.Drawing.SystemColors.Control
        Me.lblRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRate.Location = New System.Drawing.Point(652, 112)
        Me.lblRate.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRate.Size = New System.Drawing.Size(58, 25)
        Me.lblRate.TabIndex = 56
        Me.lblRate.Tag = "5"
        Me.lblRate.Text = "Rate"
        Me.lblRate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChemicalWeight
        '
        Me.lblChemicalWeight.AutoSize = True
        Me.lblChemicalWeight.BackColor = System.Drawing.SystemColors.Control
        Me.lblChemicalWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChemicalWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChemicalWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChemicalWeight.Location = New System.Drawing.Point(492, 120)
        Me.lblChemicalWeight.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblChemicalWeight.Name = "lblChemicalWeight"
        Me.lblChemicalWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChemicalWeight.Size = New System.Drawing.Size(126, 25)
        Me.lblChemicalWeight.TabIndex = 54
        Me.lblChemicalWeight.Tag = "4"
        Me.lblChemicalWeight.Text = "Weight (lbs)"
        Me.lblChemicalWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(24, 32)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(54, 25)
        Me._lblLabel_1.TabIndex = 35
        Me._lblLabel_1.Tag = "1"
        Me._lblLabel_1.Text = "# Of"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraPanel_1
        '
        Me._fraPanel_1.Controls.Add(Me.lblAirCargo)
        Me._fraPanel_1.Controls.Add(Me.cboTank)
        Me._fraPanel_1.Controls.Add(Me.cboIBC)
        Me._fraPanel_1.Controls.Add(Me.cboPacking)
        Me._fraPanel_1.Controls.Add(Me.txtOverPackMarkings)
        Me._fraPanel_1.Controls.Add(Me.cboWeight)
        Me._fraPanel_1.Controls.Add(Me.optShip17313)
        Me._fraPanel_1.Controls.Add(Me.optAirCargo)
        Me._fraPanel_1.Controls.Add(Me.optShipExc)
        Me._fraPanel_1.Controls.Add(Me.txtWeight)
        Me._fraPanel_1.Controls.Add(Me.txtOuterQty)
        Me._fraPanel_1.Controls.Add(Me.cboOuterPackID)
        Me._fraPanel_1.Controls.Add(Me.cboOverPackedID)
        Me._fraPanel_1.Controls.Add(Me.txtNumOverPacks)
        Me._fraPanel_1.Controls.Add(Me.optLTDQTY)
        Me._fraPanel_1.Controls.Add(Me.lblOverPacked)
        Me._fraPanel_1.Controls.Add(Me.lblOverPackMarkings)
        Me._fraPanel_1.Controls.Add(Me.lblNumOverPacks)
        Me._fraPanel_1.Controls.Add(Me.lblExceptions)
        Me._fraPanel_1.Controls.Add(Me.lblNonBulk)
        Me._fraPanel_1.Controls.Add(Me._lblLabel_9)
        Me._fraPanel_1.Controls.Add(Me._lblLabel_7)
        Me._fraPanel_1.Controls.Add(Me._lblLabel_6)
        Me._fraPanel_1.Controls.Add(Me._lblLabel_5)
        Me._fraPanel_1.Controls.Add(Me.chkOverPacked)
        Me._fraPanel_1.Controls.Add(Me.optShip1734)
        Me._fraPanel_1.Controls.Add(Me.optExcepted)
        Me._fraPanel_1.Controls.Add(Me.optShipNonBulk)
        Me._fraPanel_1.Location = New System.Drawing.Point(0, 338)
        Me._fraPanel_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_1.Name = "_fraPanel_1"
        Me._fraPanel_1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_1.Size = New System.Drawing.Size(904, 354)
        Me._fraPanel_1.TabIndex = 61
        Me._fraPanel_1.TabStop = False
        '
        'lblAirCargo
        '
        Me.lblAirCargo.AutoSize = True
        Me.lblAirCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblAirCargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAirCargo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirCargo.ForeColor = System.Drawing.Color.Red
        Me.lblAirCargo.Location = New System.Drawing.Point(576, 154)
        Me.lblAirCargo.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAirCargo.Name = "lblAirCargo"
        Me.lblAirCargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAirCargo.Size = New System.Drawing.Size(90, 26)
        Me.lblAirCargo.TabIndex = 53
        Me.lblAirCargo.Text = "173.203"
        '
        'cboTank
        '
        Me.cboTank.BackColor = System.Drawing.SystemColors.Window
        Me.cboTank.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTank.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTank.Location = New System.Drawing.Point(640, 120)
        Me.cboTank.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboTank.Name = "cboTank"
        Me.cboTank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTank.Size = New System.Drawing.Size(126, 32)
        Me.cboTank.TabIndex = 21
        Me.cboTank.Visible = False
        '
        'cboIBC
        '
        Me.cboIBC.BackColor = System.Drawing.SystemColors.Window
        Me.cboIBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboIBC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIBC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboIBC.Location = New System.Drawing.Point(368, 120)
        Me.cboIBC.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboIBC.Name = "cboIBC"
        Me.cboIBC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboIBC.Size = New System.Drawing.Size(126, 32)
        Me.cboIBC.TabIndex = 19
        Me.cboIBC.Visible = False
        '
        'cboPacking
        '
        Me.cboPacking.BackColor = System.Drawing.SystemColors.Window
        Me.cboPacking.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPacking.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPacking.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPacking.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPacking.Location = New System.Drawing.Point(144, 120)
        Me.cboPacking.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboPacking.Name = "cboPacking"
        Me.cboPacking.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPacking.Size = New System.Drawing.Size(126, 32)
        Me.cboPacking.TabIndex = 17
        Me.cboPacking.Visible = False
        '
        'lblOverPacked
        '
        Me.lblOverPacked.AutoSize = True
        Me.lblOverPacked.BackColor = System.Drawing.SystemColors.Control
        Me.lblOverPacked.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOverPacked.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverPacked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOverPacked.Location = New System.Drawing.Point(176, 270)
        Me.lblOverPacked.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOverPacked.Name = "lblOverPacked"
        Me.lblOverPacked.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOverPacked.Size = New System.Drawing.Size(227, 25)
        Me.lblOverPacked.TabIndex = 58
        Me.lblOverPacked.Tag = "10"
        Me.lblOverPacked.Text = "Select OverPack Type"
        Me.lblOverPacked.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOverPackMarkings
        '
        Me.lblOverPackMarkings.AutoSize = True
        Me.lblOverPackMarkings.BackColor = System.Drawing.SystemColors.Control
        Me.lblOverPackMarkings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOverPackMarkings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverPackMarkings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOverPackMarkings.Location = New System.Drawing.Point(16, 318)
        Me.lblOverPackMarkings.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblOverPackMarkings.Name = "lblOverPackMarkings"
        Me.lblOverPackMarkings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOverPackMarkings.Size = New System.Drawing.Size(297, 25)
        Me.lblOverPackMarkings.TabIndex = 60
        Me.lblOverPackMarkings.Tag = "12"
        Me.lblOverPackMarkings.Text = "Overpack Identification Marks"
        Me.lblOverPackMarkings.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExceptions
        '
        Me.lblExceptions.AutoSize = True
        Me.lblExceptions.BackColor = System.Drawing.SystemColors.Control
        Me.lblExceptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExceptions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExceptions.ForeColor = System.Drawing.Color.Red
        Me.lblExceptions.Location = New System.Drawing.Point(48, 152)
        Me.lblExceptions.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblExceptions.Name = "lblExceptions"
        Me.lblExceptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExceptions.Size = New System.Drawing.Size(90, 26)
        Me.lblExceptions.TabIndex = 51
        Me.lblExceptions.Text = "173.309"
        '
        'lblNonBulk
        '
        Me.lblNonBulk.AutoSize = True
        Me.lblNonBulk.BackColor = System.Drawing.SystemColors.Control
        Me.lblNonBulk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNonBulk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonBulk.ForeColor = System.Drawing.Color.Red
        Me.lblNonBulk.Location = New System.Drawing.Point(312, 152)
        Me.lblNonBulk.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblNonBulk.Name = "lblNonBulk"
        Me.lblNonBulk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNonBulk.Size = New System.Drawing.Size(90, 26)
        Me.lblNonBulk.TabIndex = 52
        Me.lblNonBulk.Text = "173.203"
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_9.Location = New System.Drawing.Point(304, 40)
        Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(258, 26)
        Me._lblLabel_9.TabIndex = 41
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.AutoSize = True
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(24, 40)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(54, 25)
        Me._lblLabel_6.TabIndex = 37
        Me._lblLabel_6.Tag = "7"
        Me._lblLabel_6.Text = "# Of"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.AutoSize = True
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_5.Location = New System.Drawing.Point(108, 40)
        Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(171, 25)
        Me._lblLabel_5.TabIndex = 36
        Me._lblLabel_5.Tag = "8"
        Me._lblLabel_5.Text = "Outer Packaging"
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.AutoSize = True
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(112, 32)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(173, 25)
        Me._lblLabel_2.TabIndex = 34
        Me._lblLabel_2.Tag = "2"
        Me._lblLabel_2.Text = "Inner Receptacle"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraPanel_0
        '
        Me._fraPanel_0.Controls.Add(Me.chkNORQ)
        Me._fraPanel_0.Controls.Add(Me.cmdInnerLimits)
        Me._fraPanel_0.Controls.Add(Me.cmdInnerCalc)
        Me._fraPanel_0.Controls.Add(Me.cmdReminder)
        Me._fraPanel_0.Controls.Add(Me.txtQty)
        Me._fraPanel_0.Controls.Add(Me.txtInnerQty)
        Me._fraPanel_0.Controls.Add(Me.cboInnerPackID)
        Me._fraPanel_0.Controls.Add(Me.cboUnitsAbbr)
        Me._fraPanel_0.Controls.Add(Me.txtRate)
        Me._fraPanel_0.Controls.Add(Me.txtCharges)
        Me._fraPanel_0.Controls.Add(Me.lblCharges)
        Me._fraPanel_0.Controls.Add(Me.lblRate)
        Me._fraPanel_0.Controls.Add(Me._lblLabel_1)
        Me._fraPanel_0.Controls.Add(Me._lblLabel_2)
        Me._fraPanel_0.Controls.Add(Me._lblLabel_3)
        Me._fraPanel_0.Controls.Add(Me._lblLabel_4)
        Me._fraPanel_0.Controls.Add(Me.lblTotalVolume)
        Me._fraPanel_0.Controls.Add(Me.lblToUnits)
        Me._fraPanel_0.Controls.Add(Me.txtChemicalWeight)
        Me._fraPanel_0.Controls.Add(Me.txtVolume)
        Me._fraPanel_0.Controls.Add(Me.lblChemicalWeight)
        Me._fraPanel_0.Controls.Add(Me.lblVolume)
        Me._fraPanel_0.Location = New System.Drawing.Point(0, 126)
        Me._fraPanel_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_0.Name = "_fraPanel_0"
        Me._fraPanel_0.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_0.Size = New System.Drawing.Size(904, 202)
        Me._fraPanel_0.TabIndex = 62
        Me._fraPanel_0.TabStop = False
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(16, 120)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(225, 25)
        Me._lblLabel_3.TabIndex = 33
        Me._lblLabel_3.Tag = "3"
        Me._lblLabel_3.Text = "Qty in each receptacle"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(296, 160)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(25, 26)
        Me._lblLabel_4.TabIndex = 32
        Me._lblLabel_4.Text = "="
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolume
        '
        Me.lblVolume.AutoSize = True
        Me.lblVolume.BackColor = System.Drawing.SystemColors.Control
        Me.lblVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolume.ForeColor = System.Drawing.Color.Red
        Me.lblVolume.Location = New System.Drawing.Point(488, 118)
        Me.lblVolume.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVolume.Size = New System.Drawing.Size(116, 25)
        Me.lblVolume.TabIndex = 59
        Me.lblVolume.Tag = "4"
        Me.lblVolume.Text = "Volume (L)"
        Me.lblVolume.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(0, 78)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(900, 40)
        Me.lblTitle.TabIndex = 60
        Me.lblTitle.Text = "Select Packaging"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(8, 774)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(894, 34)
        Me.lblDetailStatus.TabIndex = 64
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizPackage
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(906, 816)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me._fraPanel_1)
        Me.Controls.Add(Me._fraPanel_0)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.cmdBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizPackage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Enter all packaging information for this material, both Inner and Outer as well a" &
        "s Overpack types of packaging.")
        Me._fraPanel_2.ResumeLayout(False)
        Me._fraPanel_2.PerformLayout()
        Me._fraPanel_1.ResumeLayout(False)
        Me._fraPanel_1.PerformLayout()
        Me._fraPanel_0.ResumeLayout(False)
        Me._fraPanel_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
