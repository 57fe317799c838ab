Partial Class frmShipWizChemical2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizChemical2))
        Me.cboRadioType = New System.Windows.Forms.ComboBox
        Me.cboLabel2 = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optSpecial = New System.Windows.Forms.RadioButton
        Me.optNormal = New System.Windows.Forms.RadioButton
        Me.txtElement = New System.Windows.Forms.TextBox
        Me.chkRiskGroup4 = New System.Windows.Forms.CheckBox
        Me.chkNOS = New System.Windows.Forms.CheckBox
        Me._optPKGroup_3 = New System.Windows.Forms.RadioButton
        Me._optPKGroup_2 = New System.Windows.Forms.RadioButton
        Me._optPKGroup_1 = New System.Windows.Forms.RadioButton
        Me._optPKGroup_0 = New System.Windows.Forms.RadioButton
        Me.optCargo = New System.Windows.Forms.RadioButton
        Me.optPassenger = New System.Windows.Forms.RadioButton
        Me.cboAuthPKGroup = New System.Windows.Forms.ComboBox
        Me.cboSubsidiary = New System.Windows.Forms.ComboBox
        Me.cboHazardZone = New System.Windows.Forms.ComboBox
        Me.txtRadioQty = New CyleNix.ctlDoubleBox
        Me.cboRadioActive = New CyleNix.ctlComboBox
        Me.txtTransport = New CyleNix.ctlDoubleBox
        Me.txtRadioDesc = New CyleNix.ctlTextBox
        Me.txtDimensions = New CyleNix.ctlTextBox
        Me.txtAuth2 = New CyleNix.ctlTextBox
        Me.txtSRL = New CyleNix.ctlDoubleBox
        Me.txtRadioAddElement = New CyleNix.ctlTextBox
        Me.txtAuthCargo = New CyleNix.ctlTextBox
        Me.txtConcentration = New CyleNix.ctlTextBox
        Me.txtExplosiveID = New CyleNix.ctlTextBox
        Me.txtAuthClass = New CyleNix.ctlTextBox
        Me.txtAuth = New CyleNix.ctlTextBox
        Me.chkPyrophoric = New System.Windows.Forms.CheckBox
        Me.txtCSI = New CyleNix.ctlDoubleBox
        Me.lblCSI = New System.Windows.Forms.Label
        Me.chkNoEx = New System.Windows.Forms.CheckBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.txtFlashPoint = New CyleNix.ctlDoubleBox
        Me.optLiquid = New System.Windows.Forms.RadioButton
        Me.optSolid = New System.Windows.Forms.RadioButton
        Me.cboPG = New System.Windows.Forms.ComboBox
        Me.cboLabel1 = New System.Windows.Forms.ComboBox
        Me.txtInnerQty = New CyleNix.ctlDoubleBox
        Me.txtTotHazmatPerKit = New CyleNix.ctlDoubleBox
        Me.optBC = New System.Windows.Forms.RadioButton
        Me.optDEF = New System.Windows.Forms.RadioButton
        Me.optNone = New System.Windows.Forms.RadioButton
        Me.txtActivator = New CyleNix.ctlDoubleBox
        Me.txtBase = New CyleNix.ctlDoubleBox
        Me._lblLabel_31 = New System.Windows.Forms.Label
        Me.cboPhysicalForm = New System.Windows.Forms.ComboBox
        Me.txtPhysicalFormAmount = New CyleNix.ctlDoubleBox
        Me.txtERAPTruckWeight = New CyleNix.ctlDoubleBox
        Me.chkERAPNotRequired = New System.Windows.Forms.CheckBox
        Me.txtERAPNumber = New CyleNix.ctlTextBox
        Me.fraClassification = New System.Windows.Forms.Panel
        Me.pnlRadioActive = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._lblLabel_26 = New System.Windows.Forms.Label
        Me._lblLabel_22 = New System.Windows.Forms.Label
        Me._lblLabel_21 = New System.Windows.Forms.Label
        Me._lblLabel_20 = New System.Windows.Forms.Label
        Me._lblLabel_19 = New System.Windows.Forms.Label
        Me._lblLabel_17 = New System.Windows.Forms.Label
        Me._lblLabel_6 = New System.Windows.Forms.Label
        Me._lblLabel_4 = New System.Windows.Forms.Label
        Me._lblLabel_3 = New System.Windows.Forms.Label
        Me._lblLabel_1 = New System.Windows.Forms.Label
        Me._lblLabel_2 = New System.Windows.Forms.Label
        Me.pnlDeltaVar = New System.Windows.Forms.GroupBox
        Me.chkOK2Ship = New System.Windows.Forms.CheckBox
        Me._lblLabel_23 = New System.Windows.Forms.Label
        Me._lblLabel_9 = New System.Windows.Forms.Label
        Me.pnlFedEx = New System.Windows.Forms.GroupBox
        Me._lblLabel_18 = New System.Windows.Forms.Label
        Me.pnlRiskGroup4 = New System.Windows.Forms.GroupBox
        Me.pnlNOS = New System.Windows.Forms.GroupBox
        Me.pnlPKGroup = New System.Windows.Forms.GroupBox
        Me._lblLabel_30 = New System.Windows.Forms.Label
        Me._lblLabel_11 = New System.Windows.Forms.Label
        Me.pnlExplosiveID = New System.Windows.Forms.GroupBox
        Me.lblDetailStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox
        Me.lblMaterial = New System.Windows.Forms.Label
        Me.lblUNNum = New System.Windows.Forms.Label
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.lblModeDesc = New System.Windows.Forms.Label
        Me._lblLabel_8 = New System.Windows.Forms.Label
        Me._lblLabel_10 = New System.Windows.Forms.Label
        Me.lblRQ = New System.Windows.Forms.Label
        Me._lblLabel_7 = New System.Windows.Forms.Label
        Me._lblLabel_12 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblPkGroup = New System.Windows.Forms.Label
        Me.pnlAuth = New System.Windows.Forms.GroupBox
        Me._lblLabel_16 = New System.Windows.Forms.Label
        Me._lblLabel_15 = New System.Windows.Forms.Label
        Me._lblLabel_14 = New System.Windows.Forms.Label
        Me._lblLabel_13 = New System.Windows.Forms.Label
        Me._lblLabel_0 = New System.Windows.Forms.Label
        Me._lblLabel_25 = New System.Windows.Forms.Label
        Me._lblLabel_24 = New System.Windows.Forms.Label
        Me.pnlActivator = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._lblLabel_32 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblShippingUnits = New System.Windows.Forms.Label
        Me._lblLabel_27 = New System.Windows.Forms.Label
        Me._lblLabel_29 = New System.Windows.Forms.Label
        Me._lblLabel_28 = New System.Windows.Forms.Label
        Me.txtTotalHazmat = New CyleNix.ctlDoubleBox
        Me.lblShippingUnits2 = New System.Windows.Forms.Label
        Me._lblLabel_5 = New System.Windows.Forms.Label
        Me.pnlInhallation = New System.Windows.Forms.GroupBox
        Me.pnlIMOFlash = New System.Windows.Forms.GroupBox
        Me.pnlCapacitor = New System.Windows.Forms.GroupBox
        Me.lblCapacitor = New System.Windows.Forms.Label
        Me.txtCapacitorWattHours = New CyleNix.ctlDoubleBox
        Me.pnlInhalationToxicity = New System.Windows.Forms.GroupBox
        Me.optNoneInHale = New System.Windows.Forms.RadioButton
        Me.optMist = New System.Windows.Forms.RadioButton
        Me.optVapour = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlERAP = New System.Windows.Forms.GroupBox
        Me.lblTruckLoadWeight = New System.Windows.Forms.Label
        Me.lblERAPNumber = New System.Windows.Forms.Label
        Me.fraClassification.SuspendLayout()
        Me.pnlRadioActive.SuspendLayout()
        Me.pnlDeltaVar.SuspendLayout()
        Me.pnlFedEx.SuspendLayout()
        Me.pnlRiskGroup4.SuspendLayout()
        Me.pnlNOS.SuspendLayout()
        Me.pnlPKGroup.SuspendLayout()
        Me.pnlExplosiveID.SuspendLayout()
        Me._fraPanel_2.SuspendLayout()
        Me.pnlAuth.SuspendLayout()
        Me.pnlActivator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlInhallation.SuspendLayout()
        Me.pnlIMOFlash.SuspendLayout()
        Me.pnlCapacitor.SuspendLayout()
        Me.pnlInhalationToxicity.SuspendLayout()
        Me.pnlERAP.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboRadioType
        '
        Me.cboRadioType.BackColor = System.Drawing.SystemColors.Window
        Me.cboRadioType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRadioType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRadioType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRadioType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRadioType.Location = New System.Drawing.Point(120, 70)
        Me.cboRadioType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboRadioType.Name = "cboRadioType"
        Me.cboRadioType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRadioType.Size = New System.Drawing.Size(90, 24)
        Me.cboRadioType.TabIndex = 5
        Me.cboRadioType.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.cboRadioType, "Select the units of measurement for this radio active.")
        '
        'cboLabel2
        '
        Me.cboLabel2.BackColor = System.Drawing.SystemColors.Window
        Me.cboLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLabel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabel2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLabel2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLabel2.Location = New System.Drawing.Point(220, 280)
        Me.cboLabel2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLabel2.Name = "cboLabel2"
        Me.cboLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLabel2.Size = New System.Drawing.Size(195, 24)
        Me.cboLabel2.TabIndex = 16
        Me.cboLabel2.Tag = "14"
        Me.ToolTip1.SetToolTip(Me.cboLabel2, "Select the second subsidiary risk (if any).")
        '
        'optSpecial
        '
        Me.optSpecial.BackColor = System.Drawing.SystemColors.Control
        Me.optSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSpecial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpecial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecial.Location = New System.Drawing.Point(5, 4)
        Me.optSpecial.Margin = New System.Windows.Forms.Padding(4)
        Me.optSpecial.Name = "optSpecial"
        Me.optSpecial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSpecial.Size = New System.Drawing.Size(136, 20)
        Me.optSpecial.TabIndex = 3
        Me.optSpecial.TabStop = True
        Me.optSpecial.Tag = "4"
        Me.optSpecial.Text = "Special Form (A1)"
        Me.ToolTip1.SetToolTip(Me.optSpecial, "Special Form:  Refere to 173.403/49CFR or 10.3.4/IATA for definitions .")
        Me.optSpecial.UseVisualStyleBackColor = False
        '
        'optNormal
        '
        Me.optNormal.BackColor = System.Drawing.SystemColors.Control
        Me.optNormal.Checked = True
        Me.optNormal.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNormal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNormal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNormal.Location = New System.Drawing.Point(155, 4)
        Me.optNormal.Margin = New System.Windows.Forms.Padding(4)
        Me.optNormal.Name = "optNormal"
        Me.optNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNormal.Size = New System.Drawing.Size(136, 20)
        Me.optNormal.TabIndex = 4
        Me.optNormal.TabStop = True
        Me.optNormal.Tag = "4"
        Me.optNormal.Text = "Normal Form (A2)"
        Me.ToolTip1.SetToolTip(Me.optNormal, "Normal Form:  Refere to 173.403/49CFR or 10.3.4/IATA for definitions .")
        Me.optNormal.UseVisualStyleBackColor = False
        '
        'txtElement
        '
        Me.txtElement.AcceptsReturn = True
        Me.txtElement.BackColor = System.Drawing.SystemColors.Window
        Me.txtElement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtElement.Enabled = False
        Me.txtElement.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtElement.Location = New System.Drawing.Point(250, 10)
        Me.txtElement.Margin = New System.Windows.Forms.Padding(4)
        Me.txtElement.MaxLength = 0
        Me.txtElement.Name = "txtElement"
        Me.txtElement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtElement.Size = New System.Drawing.Size(230, 23)
        Me.txtElement.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtElement, "Radio Nuclied Name.")
        '
        'chkRiskGroup4
        '
        Me.chkRiskGroup4.BackColor = System.Drawing.SystemColors.Control
        Me.chkRiskGroup4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRiskGroup4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRiskGroup4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRiskGroup4.Location = New System.Drawing.Point(25, 10)
        Me.chkRiskGroup4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRiskGroup4.Name = "chkRiskGroup4"
        Me.chkRiskGroup4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRiskGroup4.Size = New System.Drawing.Size(486, 21)
        Me.chkRiskGroup4.TabIndex = 73
        Me.chkRiskGroup4.Text = "Is this material classed as a Risk Group 4 by the World Health Organization?"
        Me.ToolTip1.SetToolTip(Me.chkRiskGroup4, "Is this material classed as a Risk Group 4 by the World Health Organization (FX-0" & _
                "9)?")
        Me.chkRiskGroup4.UseVisualStyleBackColor = False
        '
        'chkNOS
        '
        Me.chkNOS.BackColor = System.Drawing.SystemColors.Control
        Me.chkNOS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNOS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNOS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNOS.Location = New System.Drawing.Point(25, 10)
        Me.chkNOS.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNOS.Name = "chkNOS"
        Me.chkNOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNOS.Size = New System.Drawing.Size(421, 21)
        Me.chkNOS.TabIndex = 28
        Me.chkNOS.Text = "Is this a Hazardous Substance in 172.101 Appendix A?"
        Me.ToolTip1.SetToolTip(Me.chkNOS, "See 172.101 Appendix A to determine if Hazardous.")
        Me.chkNOS.UseVisualStyleBackColor = False
        '
        '_optPKGroup_3
        '
        Me._optPKGroup_3.BackColor = System.Drawing.SystemColors.Control
        Me._optPKGroup_3.Checked = True
        Me._optPKGroup_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPKGroup_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPKGroup_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPKGroup_3.Location = New System.Drawing.Point(400, 12)
        Me._optPKGroup_3.Margin = New System.Windows.Forms.Padding(4)
        Me._optPKGroup_3.Name = "_optPKGroup_3"
        Me._optPKGroup_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPKGroup_3.Size = New System.Drawing.Size(65, 21)
        Me._optPKGroup_3.TabIndex = 70
        Me._optPKGroup_3.TabStop = True
        Me._optPKGroup_3.Tag = "1"
        Me._optPKGroup_3.Text = "None"
        Me.ToolTip1.SetToolTip(Me._optPKGroup_3, "Select this button if there is no Packing Group.")
        Me._optPKGroup_3.UseVisualStyleBackColor = False
        '
        '_optPKGroup_2
        '
        Me._optPKGroup_2.BackColor = System.Drawing.SystemColors.Control
        Me._optPKGroup_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPKGroup_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPKGroup_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPKGroup_2.Location = New System.Drawing.Point(325, 12)
        Me._optPKGroup_2.Margin = New System.Windows.Forms.Padding(4)
        Me._optPKGroup_2.Name = "_optPKGroup_2"
        Me._optPKGroup_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPKGroup_2.Size = New System.Drawing.Size(69, 21)
        Me._optPKGroup_2.TabIndex = 69
        Me._optPKGroup_2.TabStop = True
        Me._optPKGroup_2.Tag = "1"
        Me._optPKGroup_2.Text = "PG III"
        Me.ToolTip1.SetToolTip(Me._optPKGroup_2, "Select this button for Packing Group III")
        Me._optPKGroup_2.UseVisualStyleBackColor = False
        '
        '_optPKGroup_1
        '
        Me._optPKGroup_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPKGroup_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPKGroup_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPKGroup_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPKGroup_1.Location = New System.Drawing.Point(250, 12)
        Me._optPKGroup_1.Margin = New System.Windows.Forms.Padding(4)
        Me._optPKGroup_1.Name = "_optPKGroup_1"
        Me._optPKGroup_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPKGroup_1.Size = New System.Drawing.Size(61, 21)
        Me._optPKGroup_1.TabIndex = 68
        Me._optPKGroup_1.TabStop = True
        Me._optPKGroup_1.Tag = "1"
        Me._optPKGroup_1.Text = "PG II"
        Me.ToolTip1.SetToolTip(Me._optPKGroup_1, "Select this button for Packing Group II")
        Me._optPKGroup_1.UseVisualStyleBackColor = False
        '
        '_optPKGroup_0
        '
        Me._optPKGroup_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPKGroup_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPKGroup_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPKGroup_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPKGroup_0.Location = New System.Drawing.Point(185, 12)
        Me._optPKGroup_0.Margin = New System.Windows.Forms.Padding(4)
        Me._optPKGroup_0.Name = "_optPKGroup_0"
        Me._optPKGroup_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPKGroup_0.Size = New System.Drawing.Size(61, 21)
        Me._optPKGroup_0.TabIndex = 67
        Me._optPKGroup_0.Tag = "1"
        Me._optPKGroup_0.Text = "PG I"
        Me.ToolTip1.SetToolTip(Me._optPKGroup_0, "Select this button for Packing Group I")
        Me._optPKGroup_0.UseVisualStyleBackColor = False
        Me._optPKGroup_0.Visible = False
        '
        'optCargo
        '
        Me.optCargo.BackColor = System.Drawing.SystemColors.Control
        Me.optCargo.Checked = True
        Me.optCargo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCargo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCargo.Location = New System.Drawing.Point(250, 130)
        Me.optCargo.Margin = New System.Windows.Forms.Padding(4)
        Me.optCargo.Name = "optCargo"
        Me.optCargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCargo.Size = New System.Drawing.Size(69, 21)
        Me.optCargo.TabIndex = 6
        Me.optCargo.TabStop = True
        Me.optCargo.Text = "Cargo"
        Me.ToolTip1.SetToolTip(Me.optCargo, "Indicates that the Packaging Instructions are for Cargo Aircraft.")
        Me.optCargo.UseVisualStyleBackColor = False
        '
        'optPassenger
        '
        Me.optPassenger.BackColor = System.Drawing.SystemColors.Control
        Me.optPassenger.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPassenger.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPassenger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPassenger.Location = New System.Drawing.Point(320, 130)
        Me.optPassenger.Margin = New System.Windows.Forms.Padding(4)
        Me.optPassenger.Name = "optPassenger"
        Me.optPassenger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPassenger.Size = New System.Drawing.Size(99, 21)
        Me.optPassenger.TabIndex = 7
        Me.optPassenger.TabStop = True
        Me.optPassenger.Text = "Passenger"
        Me.ToolTip1.SetToolTip(Me.optPassenger, "Indicates that the Packaging Instructions are for Passenger Aircraft.")
        Me.optPassenger.UseVisualStyleBackColor = False
        '
        'cboAuthPKGroup
        '
        Me.cboAuthPKGroup.BackColor = System.Drawing.SystemColors.Window
        Me.cboAuthPKGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAuthPKGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuthPKGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuthPKGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAuthPKGroup.Items.AddRange(New Object() {"None", "I", "II", "III"})
        Me.cboAuthPKGroup.Location = New System.Drawing.Point(160, 95)
        Me.cboAuthPKGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAuthPKGroup.Name = "cboAuthPKGroup"
        Me.cboAuthPKGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAuthPKGroup.Size = New System.Drawing.Size(80, 24)
        Me.cboAuthPKGroup.TabIndex = 4
        Me.cboAuthPKGroup.Tag = "11"
        Me.ToolTip1.SetToolTip(Me.cboAuthPKGroup, "Enter the Packing Group for this Material.")
        '
        'cboSubsidiary
        '
        Me.cboSubsidiary.BackColor = System.Drawing.SystemColors.Window
        Me.cboSubsidiary.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSubsidiary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubsidiary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSubsidiary.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSubsidiary.Items.AddRange(New Object() {"1.1A", "1.1B", "1.1C", "1.1D", "1.1E", "1.1F", "1.1G", "1.1J", "1.1L"})
        Me.cboSubsidiary.Location = New System.Drawing.Point(170, 68)
        Me.cboSubsidiary.Margin = New System.Windows.Forms.Padding(4)
        Me.cboSubsidiary.Name = "cboSubsidiary"
        Me.cboSubsidiary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSubsidiary.Size = New System.Drawing.Size(80, 24)
        Me.cboSubsidiary.TabIndex = 17
        Me.cboSubsidiary.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cboSubsidiary, "Select the subsidiary class for this material.  This will only display for certai" & _
                "n materials requiring a subsidiary risk of Class 1.")
        '
        'cboHazardZone
        '
        Me.cboHazardZone.BackColor = System.Drawing.SystemColors.Window
        Me.cboHazardZone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHazardZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHazardZone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHazardZone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHazardZone.Location = New System.Drawing.Point(340, 15)
        Me.cboHazardZone.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHazardZone.Name = "cboHazardZone"
        Me.cboHazardZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHazardZone.Size = New System.Drawing.Size(155, 24)
        Me.cboHazardZone.TabIndex = 0
        Me.cboHazardZone.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cboHazardZone, "Select a Hazard Zone if an Inhallation Hazard.")
        '
        'txtRadioQty
        '
        Me.txtRadioQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRadioQty.CustomFormat = ""
        Me.txtRadioQty.DecimalPlaces = 0
        Me.txtRadioQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtRadioQty.FocusSelect = False
        Me.txtRadioQty.Location = New System.Drawing.Point(285, 70)
        Me.txtRadioQty.Margin = New System.Windows.Forms.Padding(8)
        Me.txtRadioQty.MaxValue = 0
        Me.txtRadioQty.MinValue = 0
        Me.txtRadioQty.MoneyFormat = False
        Me.txtRadioQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtRadioQty.Name = "txtRadioQty"
        Me.txtRadioQty.SelText = ""
        Me.txtRadioQty.Size = New System.Drawing.Size(71, 23)
        Me.txtRadioQty.Spin = CyleNix.clsControls.SpinType.None
        Me.txtRadioQty.SpinChange = 1
        Me.txtRadioQty.TabIndex = 6
        Me.txtRadioQty.Tag = "6"
        Me.txtRadioQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtRadioQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtRadioQty, "Measured radiation level of this shipment.")
        Me.txtRadioQty.Value = 0.0!
        '
        'cboRadioActive
        '
        Me.cboRadioActive.AutoSearch = CyleNix.clsControls.AutoSearchType.None
        Me.cboRadioActive.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboRadioActive.BackColorFixed = System.Drawing.Color.Empty
        Me.cboRadioActive.BackColorSel = System.Drawing.Color.Empty
        Me.cboRadioActive.BranchCol = 0
        Me.cboRadioActive.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.LeftTop}
        Me.cboRadioActive.ColDelim = ""
        Me.cboRadioActive.Cols = 1
        Me.cboRadioActive.ColWidths = Nothing
        Me.cboRadioActive.DataSource = CType(resources.GetObject("cboRadioActive.DataSource"), Object)
        Me.cboRadioActive.FocusSelect = True
        Me.cboRadioActive.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboRadioActive.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboRadioActive.ForeColorSel = System.Drawing.Color.Empty
        Me.cboRadioActive.HeaderText = Nothing
        Me.cboRadioActive.ListBoxHeight = CType(0, Long)
        Me.cboRadioActive.ListBoxWidth = CType(0, Long)
        Me.cboRadioActive.ListIndex = -1
        Me.cboRadioActive.Location = New System.Drawing.Point(110, 10)
        Me.cboRadioActive.Margin = New System.Windows.Forms.Padding(8)
        Me.cboRadioActive.MaxLength = 0
        Me.cboRadioActive.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboRadioActive.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboRadioActive.Name = "cboRadioActive"
        Me.cboRadioActive.RowHiLite = False
        Me.cboRadioActive.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboRadioActive.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.Vertical
        Me.cboRadioActive.ShowColumnHeader = True
        Me.cboRadioActive.Size = New System.Drawing.Size(131, 41)
        Me.cboRadioActive.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboRadioActive.TabIndex = 1
        Me.cboRadioActive.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cboRadioActive, "Select the Radio Nuclied that is being shipped.")
        Me.cboRadioActive.ToolTip = ""
        Me.cboRadioActive.ValueCol = 0
        '
        'txtTransport
        '
        Me.txtTransport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTransport.CustomFormat = ""
        Me.txtTransport.DecimalPlaces = 0
        Me.txtTransport.FillColor = System.Drawing.SystemColors.Window
        Me.txtTransport.FocusSelect = False
        Me.txtTransport.Location = New System.Drawing.Point(120, 100)
        Me.txtTransport.Margin = New System.Windows.Forms.Padding(8)
        Me.txtTransport.MaxValue = 0
        Me.txtTransport.MinValue = 0
        Me.txtTransport.MoneyFormat = False
        Me.txtTransport.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtTransport.Name = "txtTransport"
        Me.txtTransport.SelText = ""
        Me.txtTransport.Size = New System.Drawing.Size(76, 23)
        Me.txtTransport.Spin = CyleNix.clsControls.SpinType.None
        Me.txtTransport.SpinChange = 1
        Me.txtTransport.TabIndex = 8
        Me.txtTransport.Tag = "8"
        Me.txtTransport.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTransport.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtTransport, resources.GetString("txtTransport.ToolTip"))
        Me.txtTransport.Value = 0.0!
        '
        'txtRadioDesc
        '
        Me.txtRadioDesc.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRadioDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRadioDesc.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtRadioDesc.CharacterTable = ""
        Me.txtRadioDesc.FillChar = "_"
        Me.txtRadioDesc.FocusSelect = False
        Me.txtRadioDesc.Location = New System.Drawing.Point(150, 130)
        Me.txtRadioDesc.Margin = New System.Windows.Forms.Padding(8)
        Me.txtRadioDesc.Mask = ""
        Me.txtRadioDesc.MaskChars = Nothing
        Me.txtRadioDesc.MaxCharacters = 0
        Me.txtRadioDesc.MaxLength = 0
        Me.txtRadioDesc.MultiLine = False
        Me.txtRadioDesc.Name = "txtRadioDesc"
        Me.txtRadioDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRadioDesc.SelLength = 0
        Me.txtRadioDesc.SelStart = 0
        Me.txtRadioDesc.SelText = ""
        Me.txtRadioDesc.Size = New System.Drawing.Size(361, 23)
        Me.txtRadioDesc.TabIndex = 10
        Me.txtRadioDesc.Tag = "10"
        Me.txtRadioDesc.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtRadioDesc.TextLength = 0
        Me.txtRadioDesc.TextRaw = ""
        Me.txtRadioDesc.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtRadioDesc, "Description of RadioActive.")
        Me.txtRadioDesc.UseFillChar = False
        '
        'txtDimensions
        '
        Me.txtDimensions.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDimensions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDimensions.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtDimensions.CharacterTable = ""
        Me.txtDimensions.FillChar = "_"
        Me.txtDimensions.FocusSelect = False
        Me.txtDimensions.Location = New System.Drawing.Point(150, 190)
        Me.txtDimensions.Margin = New System.Windows.Forms.Padding(8)
        Me.txtDimensions.Mask = ""
        Me.txtDimensions.MaskChars = Nothing
        Me.txtDimensions.MaxCharacters = 0
        Me.txtDimensions.MaxLength = 0
        Me.txtDimensions.MultiLine = False
        Me.txtDimensions.Name = "txtDimensions"
        Me.txtDimensions.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDimensions.SelLength = 0
        Me.txtDimensions.SelStart = 0
        Me.txtDimensions.SelText = ""
        Me.txtDimensions.Size = New System.Drawing.Size(146, 23)
        Me.txtDimensions.TabIndex = 12
        Me.txtDimensions.Tag = "12"
        Me.txtDimensions.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtDimensions.TextLength = 0
        Me.txtDimensions.TextRaw = ""
        Me.txtDimensions.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtDimensions, "Dimensions of RadioActive package.")
        Me.txtDimensions.UseFillChar = False
        '
        'txtAuth2
        '
        Me.txtAuth2.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAuth2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAuth2.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtAuth2.CharacterTable = ""
        Me.txtAuth2.FillChar = "_"
        Me.txtAuth2.FocusSelect = False
        Me.txtAuth2.Location = New System.Drawing.Point(150, 220)
        Me.txtAuth2.Margin = New System.Windows.Forms.Padding(8)
        Me.txtAuth2.Mask = ""
        Me.txtAuth2.MaskChars = Nothing
        Me.txtAuth2.MaxCharacters = 0
        Me.txtAuth2.MaxLength = 0
        Me.txtAuth2.MultiLine = False
        Me.txtAuth2.Name = "txtAuth2"
        Me.txtAuth2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAuth2.SelLength = 0
        Me.txtAuth2.SelStart = 0
        Me.txtAuth2.SelText = ""
        Me.txtAuth2.Size = New System.Drawing.Size(346, 23)
        Me.txtAuth2.TabIndex = 14
        Me.txtAuth2.Tag = "13"
        Me.txtAuth2.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAuth2.TextLength = 0
        Me.txtAuth2.TextRaw = ""
        Me.txtAuth2.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAuth2, "Enter the Authority.")
        Me.txtAuth2.UseFillChar = False
        '
        'txtSRL
        '
        Me.txtSRL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSRL.CustomFormat = ""
        Me.txtSRL.DecimalPlaces = 0
        Me.txtSRL.FillColor = System.Drawing.SystemColors.Window
        Me.txtSRL.FocusSelect = False
        Me.txtSRL.Location = New System.Drawing.Point(435, 100)
        Me.txtSRL.Margin = New System.Windows.Forms.Padding(8)
        Me.txtSRL.MaxValue = 0
        Me.txtSRL.MinValue = 0
        Me.txtSRL.MoneyFormat = False
        Me.txtSRL.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtSRL.Name = "txtSRL"
        Me.txtSRL.SelText = ""
        Me.txtSRL.Size = New System.Drawing.Size(76, 23)
        Me.txtSRL.Spin = CyleNix.clsControls.SpinType.None
        Me.txtSRL.SpinChange = 1
        Me.txtSRL.TabIndex = 9
        Me.txtSRL.Tag = "9"
        Me.txtSRL.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtSRL.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtSRL, "Enter the Surface Level Radiation Levels (mrem/hr).")
        Me.txtSRL.Value = 0.0!
        '
        'txtRadioAddElement
        '
        Me.txtRadioAddElement.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRadioAddElement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRadioAddElement.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtRadioAddElement.CharacterTable = ""
        Me.txtRadioAddElement.FillChar = "_"
        Me.txtRadioAddElement.FocusSelect = False
        Me.txtRadioAddElement.Location = New System.Drawing.Point(150, 160)
        Me.txtRadioAddElement.Margin = New System.Windows.Forms.Padding(8)
        Me.txtRadioAddElement.Mask = ""
        Me.txtRadioAddElement.MaskChars = Nothing
        Me.txtRadioAddElement.MaxCharacters = 0
        Me.txtRadioAddElement.MaxLength = 0
        Me.txtRadioAddElement.MultiLine = False
        Me.txtRadioAddElement.Name = "txtRadioAddElement"
        Me.txtRadioAddElement.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRadioAddElement.SelLength = 0
        Me.txtRadioAddElement.SelStart = 0
        Me.txtRadioAddElement.SelText = ""
        Me.txtRadioAddElement.Size = New System.Drawing.Size(361, 23)
        Me.txtRadioAddElement.TabIndex = 11
        Me.txtRadioAddElement.Tag = "11"
        Me.txtRadioAddElement.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtRadioAddElement.TextLength = 0
        Me.txtRadioAddElement.TextRaw = ""
        Me.txtRadioAddElement.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtRadioAddElement, "Add any additional Radioactive Elements.")
        Me.txtRadioAddElement.UseFillChar = False
        '
        'txtAuthCargo
        '
        Me.txtAuthCargo.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAuthCargo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAuthCargo.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtAuthCargo.CharacterTable = ""
        Me.txtAuthCargo.FillChar = "_"
        Me.txtAuthCargo.FocusSelect = False
        Me.txtAuthCargo.Location = New System.Drawing.Point(160, 125)
        Me.txtAuthCargo.Margin = New System.Windows.Forms.Padding(8)
        Me.txtAuthCargo.Mask = ""
        Me.txtAuthCargo.MaskChars = Nothing
        Me.txtAuthCargo.MaxCharacters = 0
        Me.txtAuthCargo.MaxLength = 0
        Me.txtAuthCargo.MultiLine = False
        Me.txtAuthCargo.Name = "txtAuthCargo"
        Me.txtAuthCargo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAuthCargo.SelLength = 0
        Me.txtAuthCargo.SelStart = 0
        Me.txtAuthCargo.SelText = ""
        Me.txtAuthCargo.Size = New System.Drawing.Size(76, 23)
        Me.txtAuthCargo.TabIndex = 5
        Me.txtAuthCargo.Tag = "12"
        Me.txtAuthCargo.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAuthCargo.TextLength = 0
        Me.txtAuthCargo.TextRaw = ""
        Me.txtAuthCargo.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAuthCargo, "Enter any Packaging Instructions.")
        Me.txtAuthCargo.UseFillChar = False
        '
        'txtConcentration
        '
        Me.txtConcentration.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtConcentration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtConcentration.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtConcentration.CharacterTable = ""
        Me.txtConcentration.FillChar = "_"
        Me.txtConcentration.FocusSelect = False
        Me.txtConcentration.Location = New System.Drawing.Point(150, 10)
        Me.txtConcentration.Margin = New System.Windows.Forms.Padding(8)
        Me.txtConcentration.Mask = ""
        Me.txtConcentration.MaskChars = Nothing
        Me.txtConcentration.MaxCharacters = 0
        Me.txtConcentration.MaxLength = 0
        Me.txtConcentration.MultiLine = False
        Me.txtConcentration.Name = "txtConcentration"
        Me.txtConcentration.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtConcentration.SelLength = 0
        Me.txtConcentration.SelStart = 0
        Me.txtConcentration.SelText = ""
        Me.txtConcentration.Size = New System.Drawing.Size(361, 23)
        Me.txtConcentration.TabIndex = 53
        Me.txtConcentration.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtConcentration.TextLength = 0
        Me.txtConcentration.TextRaw = ""
        Me.txtConcentration.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtConcentration, "Concentration for the acid.")
        Me.txtConcentration.UseFillChar = False
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtExplosiveID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtExplosiveID.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtExplosiveID.CharacterTable = ""
        Me.txtExplosiveID.FillChar = "_"
        Me.txtExplosiveID.FocusSelect = False
        Me.txtExplosiveID.Location = New System.Drawing.Point(170, 10)
        Me.txtExplosiveID.Margin = New System.Windows.Forms.Padding(8)
        Me.txtExplosiveID.Mask = ""
        Me.txtExplosiveID.MaskChars = Nothing
        Me.txtExplosiveID.MaxCharacters = 0
        Me.txtExplosiveID.MaxLength = 0
        Me.txtExplosiveID.MultiLine = False
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtExplosiveID.SelLength = 0
        Me.txtExplosiveID.SelStart = 0
        Me.txtExplosiveID.SelText = ""
        Me.txtExplosiveID.Size = New System.Drawing.Size(341, 23)
        Me.txtExplosiveID.TabIndex = 12
        Me.txtExplosiveID.Tag = "1"
        Me.txtExplosiveID.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtExplosiveID.TextLength = 0
        Me.txtExplosiveID.TextRaw = ""
        Me.txtExplosiveID.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtExplosiveID, "This Material Requires an EX, CA or T Code.")
        Me.txtExplosiveID.UseFillChar = False
        '
        'txtAuthClass
        '
        Me.txtAuthClass.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAuthClass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAuthClass.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtAuthClass.CharacterTable = ""
        Me.txtAuthClass.FillChar = "_"
        Me.txtAuthClass.FocusSelect = False
        Me.txtAuthClass.Location = New System.Drawing.Point(160, 65)
        Me.txtAuthClass.Margin = New System.Windows.Forms.Padding(8)
        Me.txtAuthClass.Mask = ""
        Me.txtAuthClass.MaskChars = Nothing
        Me.txtAuthClass.MaxCharacters = 0
        Me.txtAuthClass.MaxLength = 0
        Me.txtAuthClass.MultiLine = False
        Me.txtAuthClass.Name = "txtAuthClass"
        Me.txtAuthClass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAuthClass.SelLength = 0
        Me.txtAuthClass.SelStart = 0
        Me.txtAuthClass.SelText = ""
        Me.txtAuthClass.Size = New System.Drawing.Size(76, 23)
        Me.txtAuthClass.TabIndex = 3
        Me.txtAuthClass.Tag = "10"
        Me.txtAuthClass.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAuthClass.TextLength = 0
        Me.txtAuthClass.TextRaw = ""
        Me.txtAuthClass.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAuthClass, "Enter the Class for this Material.")
        Me.txtAuthClass.UseFillChar = False
        '
        'txtAuth
        '
        Me.txtAuth.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtAuth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtAuth.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtAuth.CharacterTable = ""
        Me.txtAuth.FillChar = "_"
        Me.txtAuth.FocusSelect = False
        Me.txtAuth.Location = New System.Drawing.Point(160, 155)
        Me.txtAuth.Margin = New System.Windows.Forms.Padding(8)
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
        Me.txtAuth.Size = New System.Drawing.Size(346, 23)
        Me.txtAuth.TabIndex = 8
        Me.txtAuth.Tag = "13"
        Me.txtAuth.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtAuth.TextLength = 0
        Me.txtAuth.TextRaw = ""
        Me.txtAuth.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtAuth, "Enter the Compentant Authority that was obtained.")
        Me.txtAuth.UseFillChar = False
        '
        'chkPyrophoric
        '
        Me.chkPyrophoric.AutoSize = True
        Me.chkPyrophoric.Location = New System.Drawing.Point(314, 192)
        Me.chkPyrophoric.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPyrophoric.Name = "chkPyrophoric"
        Me.chkPyrophoric.Size = New System.Drawing.Size(212, 21)
        Me.chkPyrophoric.TabIndex = 13
        Me.chkPyrophoric.Text = "Is this a Pyrophoric material?"
        Me.ToolTip1.SetToolTip(Me.chkPyrophoric, "Pyrophoric Class 7 (radioactive) materials transported by aircraft must be package" & _
                "d in Type B packages.")
        Me.chkPyrophoric.UseVisualStyleBackColor = True
        '
        'txtCSI
        '
        Me.txtCSI.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCSI.CustomFormat = ""
        Me.txtCSI.DecimalPlaces = 0
        Me.txtCSI.FillColor = System.Drawing.SystemColors.Window
        Me.txtCSI.FocusSelect = False
        Me.txtCSI.Location = New System.Drawing.Point(435, 70)
        Me.txtCSI.Margin = New System.Windows.Forms.Padding(8)
        Me.txtCSI.MaxValue = 0
        Me.txtCSI.MinValue = 0
        Me.txtCSI.MoneyFormat = False
        Me.txtCSI.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtCSI.Name = "txtCSI"
        Me.txtCSI.SelText = ""
        Me.txtCSI.Size = New System.Drawing.Size(71, 23)
        Me.txtCSI.Spin = CyleNix.clsControls.SpinType.None
        Me.txtCSI.SpinChange = 1
        Me.txtCSI.TabIndex = 7
        Me.txtCSI.Tag = "7"
        Me.txtCSI.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtCSI.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtCSI, "Critical Safety Index")
        Me.txtCSI.Value = 0.0!
        '
        'lblCSI
        '
        Me.lblCSI.BackColor = System.Drawing.SystemColors.Control
        Me.lblCSI.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCSI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCSI.Location = New System.Drawing.Point(372, 75)
        Me.lblCSI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCSI.Name = "lblCSI"
        Me.lblCSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCSI.Size = New System.Drawing.Size(56, 16)
        Me.lblCSI.TabIndex = 75
        Me.lblCSI.Tag = "7"
        Me.lblCSI.Text = "CSI"
        Me.lblCSI.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCSI, "Critical Safety Index")
        '
        'chkNoEx
        '
        Me.chkNoEx.BackColor = System.Drawing.SystemColors.Control
        Me.chkNoEx.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNoEx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoEx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoEx.Location = New System.Drawing.Point(170, 40)
        Me.chkNoEx.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNoEx.Name = "chkNoEx"
        Me.chkNoEx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNoEx.Size = New System.Drawing.Size(341, 21)
        Me.chkNoEx.TabIndex = 13
        Me.chkNoEx.Text = "This material does NOT require an EX/LAA number."
        Me.ToolTip1.SetToolTip(Me.chkNoEx, "Only check if this material does NOT require an EX, CA or LAA number.")
        Me.chkNoEx.UseVisualStyleBackColor = False
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(5, 438)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(84, 31)
        Me.cmdHelp.TabIndex = 100
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(325, 438)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(91, 31)
        Me.cmdNext.TabIndex = 103
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(225, 438)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(91, 31)
        Me.cmdCancel.TabIndex = 102
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(125, 438)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(91, 31)
        Me.cmdBack.TabIndex = 101
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
        '
        'txtFlashPoint
        '
        Me.txtFlashPoint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFlashPoint.CustomFormat = ""
        Me.txtFlashPoint.DecimalPlaces = 0
        Me.txtFlashPoint.FillColor = System.Drawing.SystemColors.Window
        Me.txtFlashPoint.FocusSelect = False
        Me.txtFlashPoint.Location = New System.Drawing.Point(310, 10)
        Me.txtFlashPoint.Margin = New System.Windows.Forms.Padding(8)
        Me.txtFlashPoint.MaxValue = 0
        Me.txtFlashPoint.MinValue = 0
        Me.txtFlashPoint.MoneyFormat = False
        Me.txtFlashPoint.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtFlashPoint.Name = "txtFlashPoint"
        Me.txtFlashPoint.SelText = ""
        Me.txtFlashPoint.Size = New System.Drawing.Size(76, 23)
        Me.txtFlashPoint.Spin = CyleNix.clsControls.SpinType.None
        Me.txtFlashPoint.SpinChange = 1
        Me.txtFlashPoint.TabIndex = 17
        Me.txtFlashPoint.Tag = ""
        Me.txtFlashPoint.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtFlashPoint.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtFlashPoint, "Enter the flashpoint of this class 3 material in celcius.  This will print out on" & _
                " the shipping papers in the other column.")
        Me.txtFlashPoint.Value = 0.0!
        '
        'optLiquid
        '
        Me.optLiquid.BackColor = System.Drawing.SystemColors.Control
        Me.optLiquid.Checked = True
        Me.optLiquid.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLiquid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLiquid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLiquid.Location = New System.Drawing.Point(300, 10)
        Me.optLiquid.Margin = New System.Windows.Forms.Padding(4)
        Me.optLiquid.Name = "optLiquid"
        Me.optLiquid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLiquid.Size = New System.Drawing.Size(66, 21)
        Me.optLiquid.TabIndex = 75
        Me.optLiquid.TabStop = True
        Me.optLiquid.Tag = "2"
        Me.optLiquid.Text = "Liquid"
        Me.ToolTip1.SetToolTip(Me.optLiquid, "The Activator Type (Organic Peroxide) is a liquid.")
        Me.optLiquid.UseVisualStyleBackColor = False
        '
        'optSolid
        '
        Me.optSolid.BackColor = System.Drawing.SystemColors.Control
        Me.optSolid.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSolid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSolid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSolid.Location = New System.Drawing.Point(372, 10)
        Me.optSolid.Margin = New System.Windows.Forms.Padding(4)
        Me.optSolid.Name = "optSolid"
        Me.optSolid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSolid.Size = New System.Drawing.Size(61, 21)
        Me.optSolid.TabIndex = 76
        Me.optSolid.TabStop = True
        Me.optSolid.Tag = "2"
        Me.optSolid.Text = "Solid"
        Me.ToolTip1.SetToolTip(Me.optSolid, "The Activator Type (Organic Peroxide) is a solid.")
        Me.optSolid.UseVisualStyleBackColor = False
        '
        'cboPG
        '
        Me.cboPG.BackColor = System.Drawing.SystemColors.Window
        Me.cboPG.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPG.Location = New System.Drawing.Point(420, 280)
        Me.cboPG.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPG.Name = "cboPG"
        Me.cboPG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPG.Size = New System.Drawing.Size(90, 24)
        Me.cboPG.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.cboPG, "Select the Packing Group of the subsidiary risk (if applicable).")
        '
        'cboLabel1
        '
        Me.cboLabel1.BackColor = System.Drawing.SystemColors.Window
        Me.cboLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLabel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLabel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLabel1.Location = New System.Drawing.Point(15, 280)
        Me.cboLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboLabel1.Name = "cboLabel1"
        Me.cboLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLabel1.Size = New System.Drawing.Size(195, 24)
        Me.cboLabel1.TabIndex = 15
        Me.cboLabel1.Tag = "14"
        Me.ToolTip1.SetToolTip(Me.cboLabel1, "Select the first subsidiary risk (if any).")
        '
        'txtInnerQty
        '
        Me.txtInnerQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtInnerQty.CustomFormat = ""
        Me.txtInnerQty.DecimalPlaces = 0
        Me.txtInnerQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtInnerQty.FocusSelect = True
        Me.txtInnerQty.Location = New System.Drawing.Point(400, 148)
        Me.txtInnerQty.Margin = New System.Windows.Forms.Padding(8)
        Me.txtInnerQty.MaxValue = 0
        Me.txtInnerQty.MinValue = 0
        Me.txtInnerQty.MoneyFormat = False
        Me.txtInnerQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtInnerQty.Name = "txtInnerQty"
        Me.txtInnerQty.SelText = ""
        Me.txtInnerQty.Size = New System.Drawing.Size(45, 23)
        Me.txtInnerQty.Spin = CyleNix.clsControls.SpinType.None
        Me.txtInnerQty.SpinChange = 1
        Me.txtInnerQty.TabIndex = 83
        Me.txtInnerQty.Tag = "7"
        Me.txtInnerQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtInnerQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtInnerQty, "Enter the number of packages per kit.")
        Me.txtInnerQty.Value = 0.0!
        '
        'txtTotHazmatPerKit
        '
        Me.txtTotHazmatPerKit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotHazmatPerKit.CustomFormat = ""
        Me.txtTotHazmatPerKit.DecimalPlaces = 2
        Me.txtTotHazmatPerKit.FillColor = System.Drawing.SystemColors.Window
        Me.txtTotHazmatPerKit.FocusSelect = True
        Me.txtTotHazmatPerKit.Location = New System.Drawing.Point(399, 120)
        Me.txtTotHazmatPerKit.Margin = New System.Windows.Forms.Padding(8)
        Me.txtTotHazmatPerKit.MaxValue = 0
        Me.txtTotHazmatPerKit.MinValue = 0
        Me.txtTotHazmatPerKit.MoneyFormat = False
        Me.txtTotHazmatPerKit.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtTotHazmatPerKit.Name = "txtTotHazmatPerKit"
        Me.txtTotHazmatPerKit.SelText = ""
        Me.txtTotHazmatPerKit.Size = New System.Drawing.Size(45, 23)
        Me.txtTotHazmatPerKit.Spin = CyleNix.clsControls.SpinType.None
        Me.txtTotHazmatPerKit.SpinChange = 1
        Me.txtTotHazmatPerKit.TabIndex = 82
        Me.txtTotHazmatPerKit.Tag = "6"
        Me.txtTotHazmatPerKit.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTotHazmatPerKit.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtTotHazmatPerKit, "Enter the package with the greatest total hazardous materials.")
        Me.txtTotHazmatPerKit.Value = 0.0!
        '
        'optBC
        '
        Me.optBC.BackColor = System.Drawing.SystemColors.Control
        Me.optBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBC.Location = New System.Drawing.Point(80, 0)
        Me.optBC.Margin = New System.Windows.Forms.Padding(4)
        Me.optBC.Name = "optBC"
        Me.optBC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBC.Size = New System.Drawing.Size(61, 21)
        Me.optBC.TabIndex = 79
        Me.optBC.TabStop = True
        Me.optBC.Tag = "3"
        Me.optBC.Text = "B, C"
        Me.ToolTip1.SetToolTip(Me.optBC, "Division 5.2 (organic peroxide) liquids of Type B and C,")
        Me.optBC.UseVisualStyleBackColor = False
        '
        'optDEF
        '
        Me.optDEF.BackColor = System.Drawing.SystemColors.Control
        Me.optDEF.Checked = True
        Me.optDEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDEF.Location = New System.Drawing.Point(8, 0)
        Me.optDEF.Margin = New System.Windows.Forms.Padding(4)
        Me.optDEF.Name = "optDEF"
        Me.optDEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDEF.Size = New System.Drawing.Size(70, 21)
        Me.optDEF.TabIndex = 78
        Me.optDEF.TabStop = True
        Me.optDEF.Tag = "3"
        Me.optDEF.Text = "D, E, F"
        Me.ToolTip1.SetToolTip(Me.optDEF, " Division 5.2 (organic peroxide) liquids of Type D, E and F")
        Me.optDEF.UseVisualStyleBackColor = False
        '
        'optNone
        '
        Me.optNone.BackColor = System.Drawing.SystemColors.Control
        Me.optNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNone.Location = New System.Drawing.Point(441, 10)
        Me.optNone.Margin = New System.Windows.Forms.Padding(4)
        Me.optNone.Name = "optNone"
        Me.optNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNone.Size = New System.Drawing.Size(69, 21)
        Me.optNone.TabIndex = 77
        Me.optNone.TabStop = True
        Me.optNone.Tag = "2"
        Me.optNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.optNone, "The Activator Type (Organic Peroxide) is neither a liquid or solid.")
        Me.optNone.UseVisualStyleBackColor = False
        '
        'txtActivator
        '
        Me.txtActivator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtActivator.CustomFormat = ""
        Me.txtActivator.DecimalPlaces = 0
        Me.txtActivator.FillColor = System.Drawing.SystemColors.Window
        Me.txtActivator.FocusSelect = True
        Me.txtActivator.Location = New System.Drawing.Point(399, 62)
        Me.txtActivator.Margin = New System.Windows.Forms.Padding(8)
        Me.txtActivator.MaxValue = 0
        Me.txtActivator.MinValue = 0
        Me.txtActivator.MoneyFormat = False
        Me.txtActivator.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtActivator.Name = "txtActivator"
        Me.txtActivator.SelText = ""
        Me.txtActivator.Size = New System.Drawing.Size(45, 23)
        Me.txtActivator.Spin = CyleNix.clsControls.SpinType.None
        Me.txtActivator.SpinChange = 1
        Me.txtActivator.TabIndex = 80
        Me.txtActivator.Tag = "4"
        Me.txtActivator.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtActivator.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtActivator, "Enter the package with the greatest quantity of the activator.")
        Me.txtActivator.Value = 0.0!
        '
        'txtBase
        '
        Me.txtBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtBase.CustomFormat = ""
        Me.txtBase.DecimalPlaces = 0
        Me.txtBase.FillColor = System.Drawing.SystemColors.Window
        Me.txtBase.FocusSelect = False
        Me.txtBase.Location = New System.Drawing.Point(399, 91)
        Me.txtBase.Margin = New System.Windows.Forms.Padding(8)
        Me.txtBase.MaxValue = 0
        Me.txtBase.MinValue = 0
        Me.txtBase.MoneyFormat = False
        Me.txtBase.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtBase.Name = "txtBase"
        Me.txtBase.SelText = ""
        Me.txtBase.Size = New System.Drawing.Size(44, 23)
        Me.txtBase.Spin = CyleNix.clsControls.SpinType.None
        Me.txtBase.SpinChange = 1
        Me.txtBase.TabIndex = 81
        Me.txtBase.Tag = "5"
        Me.txtBase.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtBase.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtBase, "Enter the amount of base material for the Class 3 portion of this kit.")
        Me.txtBase.Value = 0.0!
        '
        '_lblLabel_31
        '
        Me._lblLabel_31.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_31.ForeColor = System.Drawing.Color.Black
        Me._lblLabel_31.Location = New System.Drawing.Point(10, 96)
        Me._lblLabel_31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_31.Name = "_lblLabel_31"
        Me._lblLabel_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_31.Size = New System.Drawing.Size(382, 20)
        Me._lblLabel_31.TabIndex = 88
        Me._lblLabel_31.Tag = "5"
        Me._lblLabel_31.Text = "Greatest quantiy of hazardous materials per inner packaging"
        Me._lblLabel_31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me._lblLabel_31, "Enter the package with the greatest quantity of hazardous material.")
        '
        'cboPhysicalForm
        '
        Me.cboPhysicalForm.BackColor = System.Drawing.SystemColors.Window
        Me.cboPhysicalForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPhysicalForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhysicalForm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPhysicalForm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPhysicalForm.Location = New System.Drawing.Point(150, 314)
        Me.cboPhysicalForm.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPhysicalForm.Name = "cboPhysicalForm"
        Me.cboPhysicalForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPhysicalForm.Size = New System.Drawing.Size(90, 24)
        Me.cboPhysicalForm.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cboPhysicalForm, "Select the Packing Group of the subsidiary risk (if applicable).")
        '
        'txtPhysicalFormAmount
        '
        Me.txtPhysicalFormAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPhysicalFormAmount.CustomFormat = ""
        Me.txtPhysicalFormAmount.DecimalPlaces = 0
        Me.txtPhysicalFormAmount.FillColor = System.Drawing.SystemColors.Window
        Me.txtPhysicalFormAmount.FocusSelect = False
        Me.txtPhysicalFormAmount.Location = New System.Drawing.Point(414, 314)
        Me.txtPhysicalFormAmount.Margin = New System.Windows.Forms.Padding(8)
        Me.txtPhysicalFormAmount.MaxValue = 0
        Me.txtPhysicalFormAmount.MinValue = 0
        Me.txtPhysicalFormAmount.MoneyFormat = False
        Me.txtPhysicalFormAmount.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtPhysicalFormAmount.Name = "txtPhysicalFormAmount"
        Me.txtPhysicalFormAmount.SelText = ""
        Me.txtPhysicalFormAmount.Size = New System.Drawing.Size(62, 23)
        Me.txtPhysicalFormAmount.Spin = CyleNix.clsControls.SpinType.None
        Me.txtPhysicalFormAmount.SpinChange = 1
        Me.txtPhysicalFormAmount.TabIndex = 19
        Me.txtPhysicalFormAmount.Tag = "6"
        Me.txtPhysicalFormAmount.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtPhysicalFormAmount.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtPhysicalFormAmount, "Measured radiation level of this shipment.")
        Me.txtPhysicalFormAmount.Value = 0.0!
        '
        'txtERAPTruckWeight
        '
        Me.txtERAPTruckWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtERAPTruckWeight.CustomFormat = ""
        Me.txtERAPTruckWeight.DecimalPlaces = 0
        Me.txtERAPTruckWeight.FillColor = System.Drawing.SystemColors.Window
        Me.txtERAPTruckWeight.FocusSelect = False
        Me.txtERAPTruckWeight.Location = New System.Drawing.Point(171, 14)
        Me.txtERAPTruckWeight.Margin = New System.Windows.Forms.Padding(8)
        Me.txtERAPTruckWeight.MaxValue = 0
        Me.txtERAPTruckWeight.MinValue = 0
        Me.txtERAPTruckWeight.MoneyFormat = False
        Me.txtERAPTruckWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtERAPTruckWeight.Name = "txtERAPTruckWeight"
        Me.txtERAPTruckWeight.SelText = ""
        Me.txtERAPTruckWeight.Size = New System.Drawing.Size(62, 23)
        Me.txtERAPTruckWeight.Spin = CyleNix.clsControls.SpinType.None
        Me.txtERAPTruckWeight.SpinChange = 1
        Me.txtERAPTruckWeight.TabIndex = 84
        Me.txtERAPTruckWeight.Tag = "6"
        Me.txtERAPTruckWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtERAPTruckWeight.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtERAPTruckWeight, "Measured radiation level of this shipment.")
        Me.txtERAPTruckWeight.Value = 0.0!
        '
        'chkERAPNotRequired
        '
        Me.chkERAPNotRequired.BackColor = System.Drawing.SystemColors.Control
        Me.chkERAPNotRequired.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkERAPNotRequired.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkERAPNotRequired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkERAPNotRequired.Location = New System.Drawing.Point(171, 70)
        Me.chkERAPNotRequired.Margin = New System.Windows.Forms.Padding(4)
        Me.chkERAPNotRequired.Name = "chkERAPNotRequired"
        Me.chkERAPNotRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkERAPNotRequired.Size = New System.Drawing.Size(346, 22)
        Me.chkERAPNotRequired.TabIndex = 13
        Me.chkERAPNotRequired.Text = "This material does NOT require an ERAP number."
        Me.ToolTip1.SetToolTip(Me.chkERAPNotRequired, "Only check if this material does NOT require an ERAP number.")
        Me.chkERAPNotRequired.UseVisualStyleBackColor = False
        '
        'txtERAPNumber
        '
        Me.txtERAPNumber.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtERAPNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtERAPNumber.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtERAPNumber.CharacterTable = ""
        Me.txtERAPNumber.FillChar = "_"
        Me.txtERAPNumber.FocusSelect = False
        Me.txtERAPNumber.Location = New System.Drawing.Point(171, 43)
        Me.txtERAPNumber.Margin = New System.Windows.Forms.Padding(8)
        Me.txtERAPNumber.Mask = ""
        Me.txtERAPNumber.MaskChars = Nothing
        Me.txtERAPNumber.MaxCharacters = 0
        Me.txtERAPNumber.MaxLength = 0
        Me.txtERAPNumber.MultiLine = False
        Me.txtERAPNumber.Name = "txtERAPNumber"
        Me.txtERAPNumber.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtERAPNumber.SelLength = 0
        Me.txtERAPNumber.SelStart = 0
        Me.txtERAPNumber.SelText = ""
        Me.txtERAPNumber.Size = New System.Drawing.Size(341, 23)
        Me.txtERAPNumber.TabIndex = 12
        Me.txtERAPNumber.Tag = "1"
        Me.txtERAPNumber.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtERAPNumber.TextLength = 0
        Me.txtERAPNumber.TextRaw = ""
        Me.txtERAPNumber.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtERAPNumber, "This Material Requires an EX, CA or T Code.")
        Me.txtERAPNumber.UseFillChar = False
        '
        'fraClassification
        '
        Me.fraClassification.BackColor = System.Drawing.SystemColors.Control
        Me.fraClassification.Controls.Add(Me.optSpecial)
        Me.fraClassification.Controls.Add(Me.optNormal)
        Me.fraClassification.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraClassification.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraClassification.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraClassification.Location = New System.Drawing.Point(105, 40)
        Me.fraClassification.Margin = New System.Windows.Forms.Padding(4)
        Me.fraClassification.Name = "fraClassification"
        Me.fraClassification.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraClassification.Size = New System.Drawing.Size(316, 26)
        Me.fraClassification.TabIndex = 58
        '
        'pnlRadioActive
        '
        Me.pnlRadioActive.Controls.Add(Me.Label7)
        Me.pnlRadioActive.Controls.Add(Me.txtPhysicalFormAmount)
        Me.pnlRadioActive.Controls.Add(Me.Label6)
        Me.pnlRadioActive.Controls.Add(Me.cboPhysicalForm)
        Me.pnlRadioActive.Controls.Add(Me.txtCSI)
        Me.pnlRadioActive.Controls.Add(Me.lblCSI)
        Me.pnlRadioActive.Controls.Add(Me.chkPyrophoric)
        Me.pnlRadioActive.Controls.Add(Me.cboPG)
        Me.pnlRadioActive.Controls.Add(Me.cboRadioType)
        Me.pnlRadioActive.Controls.Add(Me.cboLabel2)
        Me.pnlRadioActive.Controls.Add(Me.cboLabel1)
        Me.pnlRadioActive.Controls.Add(Me.fraClassification)
        Me.pnlRadioActive.Controls.Add(Me.txtElement)
        Me.pnlRadioActive.Controls.Add(Me.txtRadioQty)
        Me.pnlRadioActive.Controls.Add(Me.cboRadioActive)
        Me.pnlRadioActive.Controls.Add(Me.txtTransport)
        Me.pnlRadioActive.Controls.Add(Me.txtRadioDesc)
        Me.pnlRadioActive.Controls.Add(Me.txtDimensions)
        Me.pnlRadioActive.Controls.Add(Me.txtAuth2)
        Me.pnlRadioActive.Controls.Add(Me.txtSRL)
        Me.pnlRadioActive.Controls.Add(Me.txtRadioAddElement)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_26)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_22)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_21)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_20)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_19)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_17)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_6)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_4)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_3)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_1)
        Me.pnlRadioActive.Controls.Add(Me._lblLabel_2)
        Me.pnlRadioActive.Location = New System.Drawing.Point(5, 81)
        Me.pnlRadioActive.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRadioActive.Name = "pnlRadioActive"
        Me.pnlRadioActive.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlRadioActive.Size = New System.Drawing.Size(521, 345)
        Me.pnlRadioActive.TabIndex = 68
        Me.pnlRadioActive.TabStop = False
        Me.pnlRadioActive.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(251, 320)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(151, 16)
        Me.Label7.TabIndex = 79
        Me.Label7.Tag = "6"
        Me.Label7.Text = "Physical Amount (L/kg)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 320)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(111, 16)
        Me.Label6.TabIndex = 77
        Me.Label6.Tag = "13"
        Me.Label6.Text = "Physical Form"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_26
        '
        Me._lblLabel_26.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_26.Location = New System.Drawing.Point(10, 165)
        Me._lblLabel_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_26.Name = "_lblLabel_26"
        Me._lblLabel_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_26.Size = New System.Drawing.Size(126, 16)
        Me._lblLabel_26.TabIndex = 70
        Me._lblLabel_26.Tag = "11"
        Me._lblLabel_26.Text = "Additional Elements"
        Me._lblLabel_26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_22
        '
        Me._lblLabel_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_22.Location = New System.Drawing.Point(15, 255)
        Me._lblLabel_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_22.Name = "_lblLabel_22"
        Me._lblLabel_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_22.Size = New System.Drawing.Size(241, 16)
        Me._lblLabel_22.TabIndex = 59
        Me._lblLabel_22.Tag = "14"
        Me._lblLabel_22.Text = "Select any Additional Subsidiary Risks."
        '
        '_lblLabel_21
        '
        Me._lblLabel_21.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_21.Location = New System.Drawing.Point(6, 45)
        Me._lblLabel_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_21.Name = "_lblLabel_21"
        Me._lblLabel_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_21.Size = New System.Drawing.Size(94, 16)
        Me._lblLabel_21.TabIndex = 57
        Me._lblLabel_21.Tag = "4"
        Me._lblLabel_21.Text = "Classification"
        Me._lblLabel_21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_20
        '
        Me._lblLabel_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_20.Location = New System.Drawing.Point(200, 105)
        Me._lblLabel_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_20.Name = "_lblLabel_20"
        Me._lblLabel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_20.Size = New System.Drawing.Size(226, 16)
        Me._lblLabel_20.TabIndex = 56
        Me._lblLabel_20.Tag = "9"
        Me._lblLabel_20.Text = "Surface Radiation Levels (mrem/hr)"
        Me._lblLabel_20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_19
        '
        Me._lblLabel_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_19.Location = New System.Drawing.Point(30, 225)
        Me._lblLabel_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_19.Name = "_lblLabel_19"
        Me._lblLabel_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_19.Size = New System.Drawing.Size(111, 16)
        Me._lblLabel_19.TabIndex = 55
        Me._lblLabel_19.Tag = "13"
        Me._lblLabel_19.Text = "Authorization"
        Me._lblLabel_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_17
        '
        Me._lblLabel_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_17.Location = New System.Drawing.Point(10, 195)
        Me._lblLabel_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_17.Name = "_lblLabel_17"
        Me._lblLabel_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_17.Size = New System.Drawing.Size(126, 16)
        Me._lblLabel_17.TabIndex = 40
        Me._lblLabel_17.Tag = "12"
        Me._lblLabel_17.Text = "Dimensions (CM)"
        Me._lblLabel_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(35, 75)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(76, 16)
        Me._lblLabel_6.TabIndex = 25
        Me._lblLabel_6.Tag = "5"
        Me._lblLabel_6.Text = "Units"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(10, 135)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(126, 16)
        Me._lblLabel_4.TabIndex = 23
        Me._lblLabel_4.Tag = "10"
        Me._lblLabel_4.Text = "General Description"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(5, 105)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(106, 16)
        Me._lblLabel_3.TabIndex = 22
        Me._lblLabel_3.Tag = "8"
        Me._lblLabel_3.Text = "Transport Index"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(10, 15)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(91, 16)
        Me._lblLabel_1.TabIndex = 21
        Me._lblLabel_1.Tag = "3"
        Me._lblLabel_1.Text = "RadioNuclied"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(222, 75)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(56, 16)
        Me._lblLabel_2.TabIndex = 20
        Me._lblLabel_2.Tag = "6"
        Me._lblLabel_2.Text = "Activity"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlDeltaVar
        '
        Me.pnlDeltaVar.Controls.Add(Me.chkOK2Ship)
        Me.pnlDeltaVar.Controls.Add(Me._lblLabel_23)
        Me.pnlDeltaVar.Location = New System.Drawing.Point(5, 81)
        Me.pnlDeltaVar.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDeltaVar.Name = "pnlDeltaVar"
        Me.pnlDeltaVar.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlDeltaVar.Size = New System.Drawing.Size(521, 99)
        Me.pnlDeltaVar.TabIndex = 63
        Me.pnlDeltaVar.TabStop = False
        Me.pnlDeltaVar.Visible = False
        '
        'chkOK2Ship
        '
        Me.chkOK2Ship.BackColor = System.Drawing.SystemColors.Control
        Me.chkOK2Ship.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOK2Ship.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOK2Ship.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOK2Ship.Location = New System.Drawing.Point(30, 70)
        Me.chkOK2Ship.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOK2Ship.Name = "chkOK2Ship"
        Me.chkOK2Ship.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOK2Ship.Size = New System.Drawing.Size(324, 20)
        Me.chkOK2Ship.TabIndex = 62
        Me.chkOK2Ship.Text = "Does this material meet the above variations?"
        Me.chkOK2Ship.UseVisualStyleBackColor = False
        '
        '_lblLabel_23
        '
        Me._lblLabel_23.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_23.Location = New System.Drawing.Point(30, 10)
        Me._lblLabel_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_23.Name = "_lblLabel_23"
        Me._lblLabel_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_23.Size = New System.Drawing.Size(479, 49)
        Me._lblLabel_23.TabIndex = 63
        Me._lblLabel_23.Text = resources.GetString("_lblLabel_23.Text")
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_9.Location = New System.Drawing.Point(10, 12)
        Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(174, 16)
        Me._lblLabel_9.TabIndex = 27
        Me._lblLabel_9.Tag = "1"
        Me._lblLabel_9.Text = "Packing Group (Required)"
        Me._lblLabel_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlFedEx
        '
        Me.pnlFedEx.Controls.Add(Me.txtConcentration)
        Me.pnlFedEx.Controls.Add(Me._lblLabel_18)
        Me.pnlFedEx.Location = New System.Drawing.Point(5, 81)
        Me.pnlFedEx.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlFedEx.Name = "pnlFedEx"
        Me.pnlFedEx.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlFedEx.Size = New System.Drawing.Size(521, 41)
        Me.pnlFedEx.TabIndex = 64
        Me.pnlFedEx.TabStop = False
        Me.pnlFedEx.Visible = False
        '
        '_lblLabel_18
        '
        Me._lblLabel_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_18.Location = New System.Drawing.Point(10, 15)
        Me._lblLabel_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_18.Name = "_lblLabel_18"
        Me._lblLabel_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_18.Size = New System.Drawing.Size(126, 16)
        Me._lblLabel_18.TabIndex = 54
        Me._lblLabel_18.Tag = "12"
        Me._lblLabel_18.Text = "Concentration"
        Me._lblLabel_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRiskGroup4
        '
        Me.pnlRiskGroup4.Controls.Add(Me.chkRiskGroup4)
        Me.pnlRiskGroup4.Location = New System.Drawing.Point(5, 81)
        Me.pnlRiskGroup4.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRiskGroup4.Name = "pnlRiskGroup4"
        Me.pnlRiskGroup4.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlRiskGroup4.Size = New System.Drawing.Size(521, 36)
        Me.pnlRiskGroup4.TabIndex = 65
        Me.pnlRiskGroup4.TabStop = False
        Me.pnlRiskGroup4.Visible = False
        '
        'pnlNOS
        '
        Me.pnlNOS.Controls.Add(Me.chkNOS)
        Me.pnlNOS.Location = New System.Drawing.Point(5, 81)
        Me.pnlNOS.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlNOS.Name = "pnlNOS"
        Me.pnlNOS.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlNOS.Size = New System.Drawing.Size(521, 36)
        Me.pnlNOS.TabIndex = 66
        Me.pnlNOS.TabStop = False
        Me.pnlNOS.Visible = False
        '
        'pnlPKGroup
        '
        Me.pnlPKGroup.Controls.Add(Me._optPKGroup_3)
        Me.pnlPKGroup.Controls.Add(Me._optPKGroup_2)
        Me.pnlPKGroup.Controls.Add(Me._optPKGroup_1)
        Me.pnlPKGroup.Controls.Add(Me._optPKGroup_0)
        Me.pnlPKGroup.Controls.Add(Me._lblLabel_9)
        Me.pnlPKGroup.Location = New System.Drawing.Point(5, 81)
        Me.pnlPKGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlPKGroup.Name = "pnlPKGroup"
        Me.pnlPKGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlPKGroup.Size = New System.Drawing.Size(521, 41)
        Me.pnlPKGroup.TabIndex = 67
        Me.pnlPKGroup.TabStop = False
        Me.pnlPKGroup.Visible = False
        '
        '_lblLabel_30
        '
        Me._lblLabel_30.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_30.Location = New System.Drawing.Point(45, 70)
        Me._lblLabel_30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_30.Name = "_lblLabel_30"
        Me._lblLabel_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_30.Size = New System.Drawing.Size(116, 16)
        Me._lblLabel_30.TabIndex = 83
        Me._lblLabel_30.Tag = "2"
        Me._lblLabel_30.Text = "Select Subsidiary"
        Me._lblLabel_30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_11
        '
        Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._lblLabel_11.Location = New System.Drawing.Point(5, 12)
        Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_11.Name = "_lblLabel_11"
        Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_11.Size = New System.Drawing.Size(164, 18)
        Me._lblLabel_11.TabIndex = 26
        Me._lblLabel_11.Tag = "1"
        Me._lblLabel_11.Text = "EX, CA or LAA (required)"
        Me._lblLabel_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlExplosiveID
        '
        Me.pnlExplosiveID.Controls.Add(Me.cboSubsidiary)
        Me.pnlExplosiveID.Controls.Add(Me.chkNoEx)
        Me.pnlExplosiveID.Controls.Add(Me.txtExplosiveID)
        Me.pnlExplosiveID.Controls.Add(Me._lblLabel_30)
        Me.pnlExplosiveID.Controls.Add(Me._lblLabel_11)
        Me.pnlExplosiveID.Location = New System.Drawing.Point(5, 81)
        Me.pnlExplosiveID.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlExplosiveID.Name = "pnlExplosiveID"
        Me.pnlExplosiveID.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlExplosiveID.Size = New System.Drawing.Size(521, 101)
        Me.pnlExplosiveID.TabIndex = 69
        Me.pnlExplosiveID.TabStop = False
        Me.pnlExplosiveID.Visible = False
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(5, 478)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(521, 21)
        Me.lblDetailStatus.TabIndex = 70
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(5, 51)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(525, 25)
        Me.lblTitle.TabIndex = 57
        Me.lblTitle.Text = "Additional Material Options"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me._fraPanel_2.Controls.Add(Me._lblLabel_7)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_12)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -5)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(4)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(4)
        Me._fraPanel_2.Size = New System.Drawing.Size(526, 52)
        Me._fraPanel_2.TabIndex = 58
        Me._fraPanel_2.TabStop = False
        '
        'lblMaterial
        '
        Me.lblMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaterial.Location = New System.Drawing.Point(35, 12)
        Me.lblMaterial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaterial.Size = New System.Drawing.Size(226, 16)
        Me.lblMaterial.TabIndex = 51
        Me.lblMaterial.Text = "Material Name"
        '
        'lblUNNum
        '
        Me.lblUNNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUNNum.Location = New System.Drawing.Point(415, 12)
        Me.lblUNNum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUNNum.Name = "lblUNNum"
        Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUNNum.Size = New System.Drawing.Size(61, 16)
        Me.lblUNNum.TabIndex = 50
        Me.lblUNNum.Text = "UN1090"
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(75, 30)
        Me.lblCustomerID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(81, 16)
        Me.lblCustomerID.TabIndex = 49
        Me.lblCustomerID.Text = "Customer"
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(215, 30)
        Me.lblModeDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(236, 16)
        Me.lblModeDesc.TabIndex = 48
        Me.lblModeDesc.Text = "Mode Description"
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = True
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(4, 30)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(69, 16)
        Me._lblLabel_8.TabIndex = 47
        Me._lblLabel_8.Text = "Customer"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = True
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(165, 30)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(44, 16)
        Me._lblLabel_10.TabIndex = 46
        Me._lblLabel_10.Text = "Mode"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRQ
        '
        Me.lblRQ.AutoSize = True
        Me.lblRQ.BackColor = System.Drawing.SystemColors.Control
        Me.lblRQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRQ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRQ.ForeColor = System.Drawing.Color.Red
        Me.lblRQ.Location = New System.Drawing.Point(5, 12)
        Me.lblRQ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRQ.Name = "lblRQ"
        Me.lblRQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRQ.Size = New System.Drawing.Size(29, 16)
        Me.lblRQ.TabIndex = 45
        Me.lblRQ.Text = "RQ"
        Me.lblRQ.Visible = False
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.AutoSize = True
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(265, 12)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(43, 16)
        Me._lblLabel_7.TabIndex = 44
        Me._lblLabel_7.Text = "Class"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_12
        '
        Me._lblLabel_12.AutoSize = True
        Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_12.Location = New System.Drawing.Point(480, 12)
        Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_12.Name = "_lblLabel_12"
        Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_12.Size = New System.Drawing.Size(28, 16)
        Me._lblLabel_12.TabIndex = 43
        Me._lblLabel_12.Text = "PG"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.SystemColors.Control
        Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.ForeColor = System.Drawing.Color.Red
        Me.lblClass.Location = New System.Drawing.Point(310, 12)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClass.Size = New System.Drawing.Size(101, 16)
        Me.lblClass.TabIndex = 42
        Me.lblClass.Text = "2.22/2.22/2.22"
        '
        'lblPkGroup
        '
        Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
        Me.lblPkGroup.Location = New System.Drawing.Point(505, 12)
        Me.lblPkGroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPkGroup.Name = "lblPkGroup"
        Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPkGroup.Size = New System.Drawing.Size(20, 16)
        Me.lblPkGroup.TabIndex = 41
        Me.lblPkGroup.Text = "III"
        '
        'pnlAuth
        '
        Me.pnlAuth.Controls.Add(Me.optPassenger)
        Me.pnlAuth.Controls.Add(Me.optCargo)
        Me.pnlAuth.Controls.Add(Me.txtAuthClass)
        Me.pnlAuth.Controls.Add(Me.cboAuthPKGroup)
        Me.pnlAuth.Controls.Add(Me.txtAuthCargo)
        Me.pnlAuth.Controls.Add(Me.txtAuth)
        Me.pnlAuth.Controls.Add(Me._lblLabel_16)
        Me.pnlAuth.Controls.Add(Me._lblLabel_15)
        Me.pnlAuth.Controls.Add(Me._lblLabel_14)
        Me.pnlAuth.Controls.Add(Me._lblLabel_13)
        Me.pnlAuth.Controls.Add(Me._lblLabel_0)
        Me.pnlAuth.Location = New System.Drawing.Point(5, 79)
        Me.pnlAuth.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlAuth.Name = "pnlAuth"
        Me.pnlAuth.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlAuth.Size = New System.Drawing.Size(521, 186)
        Me.pnlAuth.TabIndex = 62
        Me.pnlAuth.TabStop = False
        Me.pnlAuth.Visible = False
        '
        '_lblLabel_16
        '
        Me._lblLabel_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_16.Location = New System.Drawing.Point(40, 160)
        Me._lblLabel_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_16.Name = "_lblLabel_16"
        Me._lblLabel_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_16.Size = New System.Drawing.Size(111, 16)
        Me._lblLabel_16.TabIndex = 39
        Me._lblLabel_16.Tag = "13"
        Me._lblLabel_16.Text = "Authority"
        Me._lblLabel_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_15
        '
        Me._lblLabel_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_15.Location = New System.Drawing.Point(1, 130)
        Me._lblLabel_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_15.Name = "_lblLabel_15"
        Me._lblLabel_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_15.Size = New System.Drawing.Size(151, 16)
        Me._lblLabel_15.TabIndex = 38
        Me._lblLabel_15.Tag = "12"
        Me._lblLabel_15.Text = "Packaging Instructions"
        Me._lblLabel_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_14
        '
        Me._lblLabel_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_14.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_14.Name = "_lblLabel_14"
        Me._lblLabel_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_14.Size = New System.Drawing.Size(506, 51)
        Me._lblLabel_14.TabIndex = 37
        Me._lblLabel_14.Text = "This material is forbidden unless you have a letter of competent Authority or req" & _
            "uires additional Information."
        Me._lblLabel_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_13
        '
        Me._lblLabel_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_13.Location = New System.Drawing.Point(40, 70)
        Me._lblLabel_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_13.Name = "_lblLabel_13"
        Me._lblLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_13.Size = New System.Drawing.Size(111, 16)
        Me._lblLabel_13.TabIndex = 36
        Me._lblLabel_13.Tag = "10"
        Me._lblLabel_13.Text = "Class"
        Me._lblLabel_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(35, 98)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(116, 16)
        Me._lblLabel_0.TabIndex = 35
        Me._lblLabel_0.Tag = "11"
        Me._lblLabel_0.Text = "Packing Group"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_25
        '
        Me._lblLabel_25.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_25.Location = New System.Drawing.Point(390, 12)
        Me._lblLabel_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_25.Name = "_lblLabel_25"
        Me._lblLabel_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_25.Size = New System.Drawing.Size(49, 24)
        Me._lblLabel_25.TabIndex = 65
        Me._lblLabel_25.Text = "° C"
        '
        '_lblLabel_24
        '
        Me._lblLabel_24.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_24.Location = New System.Drawing.Point(18, 15)
        Me._lblLabel_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_24.Name = "_lblLabel_24"
        Me._lblLabel_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_24.Size = New System.Drawing.Size(284, 16)
        Me._lblLabel_24.TabIndex = 64
        Me._lblLabel_24.Tag = "1"
        Me._lblLabel_24.Text = "Enter the Flashpoint of this Class 3 Material"
        Me._lblLabel_24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlActivator
        '
        Me.pnlActivator.Controls.Add(Me.Label4)
        Me.pnlActivator.Controls.Add(Me.Label3)
        Me.pnlActivator.Controls.Add(Me.txtInnerQty)
        Me.pnlActivator.Controls.Add(Me.Label2)
        Me.pnlActivator.Controls.Add(Me.txtTotHazmatPerKit)
        Me.pnlActivator.Controls.Add(Me._lblLabel_32)
        Me.pnlActivator.Controls.Add(Me.Panel1)
        Me.pnlActivator.Controls.Add(Me.optNone)
        Me.pnlActivator.Controls.Add(Me.optLiquid)
        Me.pnlActivator.Controls.Add(Me.optSolid)
        Me.pnlActivator.Controls.Add(Me.txtActivator)
        Me.pnlActivator.Controls.Add(Me.txtBase)
        Me.pnlActivator.Controls.Add(Me.Label1)
        Me.pnlActivator.Controls.Add(Me.lblShippingUnits)
        Me.pnlActivator.Controls.Add(Me._lblLabel_27)
        Me.pnlActivator.Controls.Add(Me._lblLabel_29)
        Me.pnlActivator.Controls.Add(Me._lblLabel_28)
        Me.pnlActivator.Controls.Add(Me._lblLabel_31)
        Me.pnlActivator.Controls.Add(Me.txtTotalHazmat)
        Me.pnlActivator.Controls.Add(Me.lblShippingUnits2)
        Me.pnlActivator.Location = New System.Drawing.Point(5, 81)
        Me.pnlActivator.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlActivator.Name = "pnlActivator"
        Me.pnlActivator.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlActivator.Size = New System.Drawing.Size(521, 180)
        Me.pnlActivator.TabIndex = 59
        Me.pnlActivator.TabStop = False
        Me.pnlActivator.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(448, 128)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 93
        Me.Label4.Tag = "8"
        Me.Label4.Text = "kg/L"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(99, 151)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(295, 19)
        Me.Label3.TabIndex = 92
        Me.Label3.Tag = "7"
        Me.Label3.Text = "Number of kits per package"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(98, 124)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(295, 19)
        Me.Label2.TabIndex = 90
        Me.Label2.Tag = "6"
        Me.Label2.Text = "Total hazardous materials per kit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_32
        '
        Me._lblLabel_32.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_32.ForeColor = System.Drawing.Color.Black
        Me._lblLabel_32.Location = New System.Drawing.Point(6, 66)
        Me._lblLabel_32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_32.Name = "_lblLabel_32"
        Me._lblLabel_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_32.Size = New System.Drawing.Size(386, 22)
        Me._lblLabel_32.TabIndex = 85
        Me._lblLabel_32.Tag = "4"
        Me._lblLabel_32.Text = "Greatest quantity of activator per inner packaging"
        Me._lblLabel_32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optBC)
        Me.Panel1.Controls.Add(Me.optDEF)
        Me.Panel1.Location = New System.Drawing.Point(270, 36)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(136, 21)
        Me.Panel1.TabIndex = 84
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(451, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 80
        Me.Label1.Tag = "8"
        Me.Label1.Text = "L"
        '
        'lblShippingUnits
        '
        Me.lblShippingUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblShippingUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShippingUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShippingUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShippingUnits.Location = New System.Drawing.Point(448, 65)
        Me.lblShippingUnits.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblShippingUnits.Name = "lblShippingUnits"
        Me.lblShippingUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShippingUnits.Size = New System.Drawing.Size(34, 16)
        Me.lblShippingUnits.TabIndex = 78
        Me.lblShippingUnits.Tag = "8"
        Me.lblShippingUnits.Text = "ml/g"
        '
        '_lblLabel_27
        '
        Me._lblLabel_27.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_27.ForeColor = System.Drawing.Color.Black
        Me._lblLabel_27.Location = New System.Drawing.Point(20, 38)
        Me._lblLabel_27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_27.Name = "_lblLabel_27"
        Me._lblLabel_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_27.Size = New System.Drawing.Size(244, 19)
        Me._lblLabel_27.TabIndex = 74
        Me._lblLabel_27.Tag = "3"
        Me._lblLabel_27.Text = "Activator (Organic Peroxide) Type:"
        Me._lblLabel_27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_29
        '
        Me._lblLabel_29.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_29.ForeColor = System.Drawing.Color.Black
        Me._lblLabel_29.Location = New System.Drawing.Point(20, 10)
        Me._lblLabel_29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_29.Name = "_lblLabel_29"
        Me._lblLabel_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_29.Size = New System.Drawing.Size(271, 19)
        Me._lblLabel_29.TabIndex = 82
        Me._lblLabel_29.Tag = "2"
        Me._lblLabel_29.Text = "Activator Type"
        Me._lblLabel_29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_28
        '
        Me._lblLabel_28.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_28.ForeColor = System.Drawing.Color.Black
        Me._lblLabel_28.Location = New System.Drawing.Point(111, 96)
        Me._lblLabel_28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_28.Name = "_lblLabel_28"
        Me._lblLabel_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_28.Size = New System.Drawing.Size(278, 19)
        Me._lblLabel_28.TabIndex = 81
        Me._lblLabel_28.Tag = "5"
        Me._lblLabel_28.Text = "Base Material Class 3, PG II or III"
        Me._lblLabel_28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotalHazmat
        '
        Me.txtTotalHazmat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotalHazmat.CustomFormat = ""
        Me.txtTotalHazmat.DecimalPlaces = 0
        Me.txtTotalHazmat.FillColor = System.Drawing.SystemColors.Window
        Me.txtTotalHazmat.FocusSelect = True
        Me.txtTotalHazmat.Location = New System.Drawing.Point(399, 90)
        Me.txtTotalHazmat.Margin = New System.Windows.Forms.Padding(8)
        Me.txtTotalHazmat.MaxValue = 0
        Me.txtTotalHazmat.MinValue = 0
        Me.txtTotalHazmat.MoneyFormat = False
        Me.txtTotalHazmat.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtTotalHazmat.Name = "txtTotalHazmat"
        Me.txtTotalHazmat.SelText = ""
        Me.txtTotalHazmat.Size = New System.Drawing.Size(45, 40)
        Me.txtTotalHazmat.Spin = CyleNix.clsControls.SpinType.None
        Me.txtTotalHazmat.SpinChange = 1
        Me.txtTotalHazmat.TabIndex = 81
        Me.txtTotalHazmat.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalHazmat.ToolTip = ""
        Me.txtTotalHazmat.Value = 0.0!
        '
        'lblShippingUnits2
        '
        Me.lblShippingUnits2.BackColor = System.Drawing.SystemColors.Control
        Me.lblShippingUnits2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShippingUnits2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShippingUnits2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShippingUnits2.Location = New System.Drawing.Point(448, 92)
        Me.lblShippingUnits2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblShippingUnits2.Name = "lblShippingUnits2"
        Me.lblShippingUnits2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShippingUnits2.Size = New System.Drawing.Size(34, 16)
        Me.lblShippingUnits2.TabIndex = 87
        Me.lblShippingUnits2.Tag = "8"
        Me.lblShippingUnits2.Text = "ml/g"
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._lblLabel_5.Location = New System.Drawing.Point(20, 10)
        Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(306, 36)
        Me._lblLabel_5.TabIndex = 24
        Me._lblLabel_5.Tag = "2"
        Me._lblLabel_5.Text = "The material you selected may be an Inhallation Hazard. If so please select a ha" & _
            "zard zone."
        '
        'pnlInhallation
        '
        Me.pnlInhallation.Controls.Add(Me.cboHazardZone)
        Me.pnlInhallation.Controls.Add(Me._lblLabel_5)
        Me.pnlInhallation.Location = New System.Drawing.Point(5, 81)
        Me.pnlInhallation.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInhallation.Name = "pnlInhallation"
        Me.pnlInhallation.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlInhallation.Size = New System.Drawing.Size(521, 56)
        Me.pnlInhallation.TabIndex = 60
        Me.pnlInhallation.TabStop = False
        Me.pnlInhallation.Visible = False
        '
        'pnlIMOFlash
        '
        Me.pnlIMOFlash.Controls.Add(Me.txtFlashPoint)
        Me.pnlIMOFlash.Controls.Add(Me._lblLabel_25)
        Me.pnlIMOFlash.Controls.Add(Me._lblLabel_24)
        Me.pnlIMOFlash.Location = New System.Drawing.Point(5, 81)
        Me.pnlIMOFlash.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlIMOFlash.Name = "pnlIMOFlash"
        Me.pnlIMOFlash.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlIMOFlash.Size = New System.Drawing.Size(521, 41)
        Me.pnlIMOFlash.TabIndex = 61
        Me.pnlIMOFlash.TabStop = False
        Me.pnlIMOFlash.Visible = False
        '
        'pnlCapacitor
        '
        Me.pnlCapacitor.Controls.Add(Me.lblCapacitor)
        Me.pnlCapacitor.Controls.Add(Me.txtCapacitorWattHours)
        Me.pnlCapacitor.Location = New System.Drawing.Point(5, 82)
        Me.pnlCapacitor.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCapacitor.Name = "pnlCapacitor"
        Me.pnlCapacitor.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlCapacitor.Size = New System.Drawing.Size(521, 51)
        Me.pnlCapacitor.TabIndex = 71
        Me.pnlCapacitor.TabStop = False
        Me.pnlCapacitor.Visible = False
        '
        'lblCapacitor
        '
        Me.lblCapacitor.BackColor = System.Drawing.SystemColors.Control
        Me.lblCapacitor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapacitor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapacitor.ForeColor = System.Drawing.Color.Black
        Me.lblCapacitor.Location = New System.Drawing.Point(9, 19)
        Me.lblCapacitor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCapacitor.Name = "lblCapacitor"
        Me.lblCapacitor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapacitor.Size = New System.Drawing.Size(386, 22)
        Me.lblCapacitor.TabIndex = 87
        Me.lblCapacitor.Tag = "2"
        Me.lblCapacitor.Text = "Enter the storage capacity for this Capacitor in Watt Hours"
        Me.lblCapacitor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCapacitorWattHours
        '
        Me.txtCapacitorWattHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCapacitorWattHours.CustomFormat = ""
        Me.txtCapacitorWattHours.DecimalPlaces = 0
        Me.txtCapacitorWattHours.FillColor = System.Drawing.SystemColors.Window
        Me.txtCapacitorWattHours.FocusSelect = True
        Me.txtCapacitorWattHours.Location = New System.Drawing.Point(401, 15)
        Me.txtCapacitorWattHours.Margin = New System.Windows.Forms.Padding(8)
        Me.txtCapacitorWattHours.MaxValue = 0
        Me.txtCapacitorWattHours.MinValue = 0
        Me.txtCapacitorWattHours.MoneyFormat = False
        Me.txtCapacitorWattHours.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtCapacitorWattHours.Name = "txtCapacitorWattHours"
        Me.txtCapacitorWattHours.SelText = ""
        Me.txtCapacitorWattHours.Size = New System.Drawing.Size(45, 23)
        Me.txtCapacitorWattHours.Spin = CyleNix.clsControls.SpinType.None
        Me.txtCapacitorWattHours.SpinChange = 1
        Me.txtCapacitorWattHours.TabIndex = 86
        Me.txtCapacitorWattHours.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtCapacitorWattHours.ToolTip = ""
        Me.txtCapacitorWattHours.Value = 0.0!
        '
        'pnlInhalationToxicity
        '
        Me.pnlInhalationToxicity.Controls.Add(Me.optNoneInHale)
        Me.pnlInhalationToxicity.Controls.Add(Me.optMist)
        Me.pnlInhalationToxicity.Controls.Add(Me.optVapour)
        Me.pnlInhalationToxicity.Controls.Add(Me.Label5)
        Me.pnlInhalationToxicity.Location = New System.Drawing.Point(5, 80)
        Me.pnlInhalationToxicity.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInhalationToxicity.Name = "pnlInhalationToxicity"
        Me.pnlInhalationToxicity.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlInhalationToxicity.Size = New System.Drawing.Size(521, 41)
        Me.pnlInhalationToxicity.TabIndex = 86
        Me.pnlInhalationToxicity.TabStop = False
        Me.pnlInhalationToxicity.Visible = False
        '
        'optNoneInHale
        '
        Me.optNoneInHale.BackColor = System.Drawing.SystemColors.Control
        Me.optNoneInHale.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNoneInHale.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNoneInHale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNoneInHale.Location = New System.Drawing.Point(456, 15)
        Me.optNoneInHale.Margin = New System.Windows.Forms.Padding(4)
        Me.optNoneInHale.Name = "optNoneInHale"
        Me.optNoneInHale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNoneInHale.Size = New System.Drawing.Size(62, 21)
        Me.optNoneInHale.TabIndex = 69
        Me.optNoneInHale.Text = "None"
        Me.optNoneInHale.UseVisualStyleBackColor = False
        '
        'optMist
        '
        Me.optMist.BackColor = System.Drawing.SystemColors.Control
        Me.optMist.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMist.Location = New System.Drawing.Point(399, 14)
        Me.optMist.Margin = New System.Windows.Forms.Padding(4)
        Me.optMist.Name = "optMist"
        Me.optMist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMist.Size = New System.Drawing.Size(56, 21)
        Me.optMist.TabIndex = 68
        Me.optMist.Text = "Mist"
        Me.optMist.UseVisualStyleBackColor = False
        '
        'optVapour
        '
        Me.optVapour.BackColor = System.Drawing.SystemColors.Control
        Me.optVapour.Checked = True
        Me.optVapour.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVapour.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVapour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVapour.Location = New System.Drawing.Point(321, 14)
        Me.optVapour.Margin = New System.Windows.Forms.Padding(4)
        Me.optVapour.Name = "optVapour"
        Me.optVapour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVapour.Size = New System.Drawing.Size(76, 21)
        Me.optVapour.TabIndex = 67
        Me.optVapour.TabStop = True
        Me.optVapour.Text = "Vapour"
        Me.optVapour.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 15)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(301, 21)
        Me.Label5.TabIndex = 27
        Me.Label5.Tag = "0"
        Me.Label5.Text = "Does this material have an Inhalation Toxicity of"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlERAP
        '
        Me.pnlERAP.Controls.Add(Me.txtERAPTruckWeight)
        Me.pnlERAP.Controls.Add(Me.chkERAPNotRequired)
        Me.pnlERAP.Controls.Add(Me.txtERAPNumber)
        Me.pnlERAP.Controls.Add(Me.lblTruckLoadWeight)
        Me.pnlERAP.Controls.Add(Me.lblERAPNumber)
        Me.pnlERAP.Location = New System.Drawing.Point(4, 91)
        Me.pnlERAP.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlERAP.Name = "pnlERAP"
        Me.pnlERAP.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlERAP.Size = New System.Drawing.Size(521, 100)
        Me.pnlERAP.TabIndex = 104
        Me.pnlERAP.TabStop = False
        Me.pnlERAP.Visible = False
        '
        'lblTruckLoadWeight
        '
        Me.lblTruckLoadWeight.BackColor = System.Drawing.SystemColors.Control
        Me.lblTruckLoadWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTruckLoadWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTruckLoadWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTruckLoadWeight.Location = New System.Drawing.Point(5, 20)
        Me.lblTruckLoadWeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTruckLoadWeight.Name = "lblTruckLoadWeight"
        Me.lblTruckLoadWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTruckLoadWeight.Size = New System.Drawing.Size(164, 16)
        Me.lblTruckLoadWeight.TabIndex = 83
        Me.lblTruckLoadWeight.Tag = "2"
        Me.lblTruckLoadWeight.Text = "Truckload Weight (kg)"
        Me.lblTruckLoadWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblERAPNumber
        '
        Me.lblERAPNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblERAPNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblERAPNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblERAPNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblERAPNumber.Location = New System.Drawing.Point(5, 43)
        Me.lblERAPNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblERAPNumber.Name = "lblERAPNumber"
        Me.lblERAPNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblERAPNumber.Size = New System.Drawing.Size(164, 18)
        Me.lblERAPNumber.TabIndex = 26
        Me.lblERAPNumber.Tag = "1"
        Me.lblERAPNumber.Text = "ERAP Number"
        Me.lblERAPNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmShipWizChemical2
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(530, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlERAP)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.pnlExplosiveID)
        Me.Controls.Add(Me.pnlRiskGroup4)
        Me.Controls.Add(Me.pnlAuth)
        Me.Controls.Add(Me.pnlActivator)
        Me.Controls.Add(Me.pnlCapacitor)
        Me.Controls.Add(Me.pnlNOS)
        Me.Controls.Add(Me.pnlIMOFlash)
        Me.Controls.Add(Me.pnlRadioActive)
        Me.Controls.Add(Me.pnlFedEx)
        Me.Controls.Add(Me.pnlDeltaVar)
        Me.Controls.Add(Me.pnlInhalationToxicity)
        Me.Controls.Add(Me.pnlPKGroup)
        Me.Controls.Add(Me.pnlInhallation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmShipWizChemical2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Additional options are displayed for the material being shipped.  Some items are inh" & _
                "alation hazard, radioactives, explosives, medical kits, materials requiring addi" & _
                "tional authorizaitons, etc...")
        Me.fraClassification.ResumeLayout(False)
        Me.pnlRadioActive.ResumeLayout(False)
        Me.pnlRadioActive.PerformLayout()
        Me.pnlDeltaVar.ResumeLayout(False)
        Me.pnlFedEx.ResumeLayout(False)
        Me.pnlRiskGroup4.ResumeLayout(False)
        Me.pnlNOS.ResumeLayout(False)
        Me.pnlPKGroup.ResumeLayout(False)
        Me.pnlExplosiveID.ResumeLayout(False)
        Me._fraPanel_2.ResumeLayout(False)
        Me._fraPanel_2.PerformLayout()
        Me.pnlAuth.ResumeLayout(False)
        Me.pnlActivator.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlInhallation.ResumeLayout(False)
        Me.pnlIMOFlash.ResumeLayout(False)
        Me.pnlCapacitor.ResumeLayout(False)
        Me.pnlInhalationToxicity.ResumeLayout(False)
        Me.pnlERAP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
