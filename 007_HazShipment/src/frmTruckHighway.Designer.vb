<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTruckHighway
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTruckHighway))
		Me.cmdAddBasic = New System.Windows.Forms.Button
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.chkFreightCollect = New System.Windows.Forms.CheckBox
		Me._fraFrame_1 = New System.Windows.Forms.Panel
		Me.optPrepaid = New System.Windows.Forms.RadioButton
		Me.optCollect = New System.Windows.Forms.RadioButton
		Me.chkCOD = New System.Windows.Forms.CheckBox
		Me.txtValuePer = New CyleNix.ctlDoubleBox
		Me._fraFrame_0 = New System.Windows.Forms.Panel
		Me.optTenderedNo = New System.Windows.Forms.RadioButton
		Me.optTenderedYes = New System.Windows.Forms.RadioButton
		Me.txtRoute = New CyleNix.ctlTextBox
		Me.txtVehicle = New CyleNix.ctlTextBox
		Me.txtRemitCOD = New CyleNix.ctlTextBox
		Me.txtPerValue = New CyleNix.ctlDoubleBox
		Me.txtCODAmt = New CyleNix.ctlDoubleBox
		Me.txtCODFee = New CyleNix.ctlDoubleBox
		Me.txtTotalCharges = New CyleNix.ctlDoubleBox
		Me.txtShipperPer = New CyleNix.ctlTextBox
		Me.txtCarrier = New CyleNix.ctlTextBox
		Me.txtCarrierPer = New CyleNix.ctlTextBox
		Me._lblLabel_22 = New System.Windows.Forms.Label
		Me._lblLabel_21 = New System.Windows.Forms.Label
		Me._lblLabel_20 = New System.Windows.Forms.Label
		Me._Line_14 = New System.Windows.Forms.Label
		Me._Line_13 = New System.Windows.Forms.Label
		Me._lblLabel_19 = New System.Windows.Forms.Label
		Me._lblLabel_18 = New System.Windows.Forms.Label
		Me._Line_12 = New System.Windows.Forms.Label
		Me._lblLabel_17 = New System.Windows.Forms.Label
		Me._lblLabel_15 = New System.Windows.Forms.Label
		Me._lblLabel_14 = New System.Windows.Forms.Label
		Me._Line_11 = New System.Windows.Forms.Label
		Me._Line_10 = New System.Windows.Forms.Label
		Me._Line_9 = New System.Windows.Forms.Label
		Me._Line_8 = New System.Windows.Forms.Label
		Me._Line_7 = New System.Windows.Forms.Label
		Me._Line_6 = New System.Windows.Forms.Label
		Me._lblLabel_13 = New System.Windows.Forms.Label
		Me._lblLabel_12 = New System.Windows.Forms.Label
		Me._lblLabel_11 = New System.Windows.Forms.Label
		Me._lblLabel_10 = New System.Windows.Forms.Label
		Me._Line_5 = New System.Windows.Forms.Label
		Me._Line_4 = New System.Windows.Forms.Label
		Me._lblLabel_9 = New System.Windows.Forms.Label
		Me._Line_3 = New System.Windows.Forms.Label
		Me._Line_2 = New System.Windows.Forms.Label
		Me._Line_0 = New System.Windows.Forms.Label
		Me._lblLabel_8 = New System.Windows.Forms.Label
		Me._Line_1 = New System.Windows.Forms.Label
		Me._lblLabel_7 = New System.Windows.Forms.Label
		Me._lblLabel_6 = New System.Windows.Forms.Label
		Me._lblLabel_5 = New System.Windows.Forms.Label
		Me._lblLabel_4 = New System.Windows.Forms.Label
		Me._lblLabel_1 = New System.Windows.Forms.Label
		Me._lblLabel_3 = New System.Windows.Forms.Label
		Me._lblLabel_2 = New System.Windows.Forms.Label
		Me._lblLabel_0 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtPalletWeight = New CyleNix.ctlDoubleBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._fraFrame_1.SuspendLayout()
		Me._fraFrame_0.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdAddBasic
		'
		Me.cmdAddBasic.Location = New System.Drawing.Point(506, 796)
		Me.cmdAddBasic.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdAddBasic.Name = "cmdAddBasic"
		Me.cmdAddBasic.Size = New System.Drawing.Size(362, 58)
		Me.cmdAddBasic.TabIndex = 19
		Me.cmdAddBasic.Text = "&Add to the Basic Description"
		Me.ToolTip1.SetToolTip(Me.cmdAddBasic, "Add any additional information to the Basic Description.")
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(14, 804)
		Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
		Me.cmdHelp.TabIndex = 18
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
		'
		'cmdExit
		'
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Location = New System.Drawing.Point(1238, 796)
		Me.cmdExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(242, 58)
		Me.cmdExit.TabIndex = 21
		Me.cmdExit.Text = "Exit"
		Me.ToolTip1.SetToolTip(Me.cmdExit, "Exit this screen.")
		'
		'cmdPrint
		'
		Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.Location = New System.Drawing.Point(878, 796)
		Me.cmdPrint.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(326, 58)
		Me.cmdPrint.TabIndex = 20
		Me.cmdPrint.Text = "&Print/Align Paperwork"
		Me.ToolTip1.SetToolTip(Me.cmdPrint, "Preview/Align/Print the Straight Bill of Lading.")
		'
		'chkFreightCollect
		'
		Me.chkFreightCollect.BackColor = System.Drawing.SystemColors.Control
		Me.chkFreightCollect.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFreightCollect.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFreightCollect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFreightCollect.Location = New System.Drawing.Point(1334, 388)
		Me.chkFreightCollect.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.chkFreightCollect.Name = "chkFreightCollect"
		Me.chkFreightCollect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFreightCollect.Size = New System.Drawing.Size(138, 70)
		Me.chkFreightCollect.TabIndex = 14
		Me.chkFreightCollect.Text = "Check box if charges are to be collect"
		Me.ToolTip1.SetToolTip(Me.chkFreightCollect, "Collect charges?")
		Me.chkFreightCollect.UseVisualStyleBackColor = False
		'
		'_fraFrame_1
		'
		Me._fraFrame_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraFrame_1.Controls.Add(Me.optPrepaid)
		Me._fraFrame_1.Controls.Add(Me.optCollect)
		Me._fraFrame_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._fraFrame_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraFrame_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraFrame_1.Location = New System.Drawing.Point(1174, 228)
		Me._fraFrame_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me._fraFrame_1.Name = "_fraFrame_1"
		Me._fraFrame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraFrame_1.Size = New System.Drawing.Size(122, 64)
		Me._fraFrame_1.TabIndex = 90
		'
		'optPrepaid
		'
		Me.optPrepaid.BackColor = System.Drawing.SystemColors.Control
		Me.optPrepaid.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optPrepaid.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrepaid.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrepaid.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrepaid.Location = New System.Drawing.Point(-10, 0)
		Me.optPrepaid.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optPrepaid.Name = "optPrepaid"
		Me.optPrepaid.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrepaid.Size = New System.Drawing.Size(128, 34)
		Me.optPrepaid.TabIndex = 10
		Me.optPrepaid.TabStop = True
		Me.optPrepaid.Text = "Prepaid"
		Me.ToolTip1.SetToolTip(Me.optPrepaid, "Select if the COD Fee has been prepaid.")
		Me.optPrepaid.UseVisualStyleBackColor = False
		'
		'optCollect
		'
		Me.optCollect.BackColor = System.Drawing.SystemColors.Control
		Me.optCollect.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optCollect.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCollect.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCollect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCollect.Location = New System.Drawing.Point(-10, 32)
		Me.optCollect.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optCollect.Name = "optCollect"
		Me.optCollect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCollect.Size = New System.Drawing.Size(128, 34)
		Me.optCollect.TabIndex = 11
		Me.optCollect.TabStop = True
		Me.optCollect.Text = "Collect"
		Me.ToolTip1.SetToolTip(Me.optCollect, "Select if the COD Fee is to be collected.")
		Me.optCollect.UseVisualStyleBackColor = False
		'
		'chkCOD
		'
		Me.chkCOD.BackColor = System.Drawing.SystemColors.Control
		Me.chkCOD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkCOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCOD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCOD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCOD.Location = New System.Drawing.Point(726, 220)
		Me.chkCOD.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.chkCOD.Name = "chkCOD"
		Me.chkCOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCOD.Size = New System.Drawing.Size(132, 38)
		Me.chkCOD.TabIndex = 8
		Me.chkCOD.Text = "COD"
		Me.ToolTip1.SetToolTip(Me.chkCOD, "Select if this shipment is to be shipped COD.")
		Me.chkCOD.UseVisualStyleBackColor = False
		'
		'txtValuePer
		'
		Me.txtValuePer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtValuePer.CustomFormat = ""
		Me.txtValuePer.DecimalPlaces = 0
		Me.txtValuePer.FillColor = System.Drawing.SystemColors.Window
		Me.txtValuePer.FocusSelect = False
		Me.txtValuePer.Location = New System.Drawing.Point(6, 412)
		Me.txtValuePer.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtValuePer.MaxValue = 0
		Me.txtValuePer.MinValue = 0
		Me.txtValuePer.MoneyFormat = False
		Me.txtValuePer.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtValuePer.Name = "txtValuePer"
		Me.txtValuePer.SelText = ""
		Me.txtValuePer.Size = New System.Drawing.Size(130, 32)
		Me.txtValuePer.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtValuePer.SpinChange = 1
		Me.txtValuePer.TabIndex = 6
		Me.txtValuePer.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtValuePer.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtValuePer, "Value of items being shipped per the number on the right.")
		Me.txtValuePer.Value = 0
		'
		'_fraFrame_0
		'
		Me._fraFrame_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraFrame_0.Controls.Add(Me.optTenderedNo)
		Me._fraFrame_0.Controls.Add(Me.optTenderedYes)
		Me._fraFrame_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._fraFrame_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraFrame_0.Location = New System.Drawing.Point(334, 140)
		Me._fraFrame_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me._fraFrame_0.Name = "_fraFrame_0"
		Me._fraFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraFrame_0.Size = New System.Drawing.Size(226, 38)
		Me._fraFrame_0.TabIndex = 80
		Me._fraFrame_0.Text = "Frame1"
		'
		'optTenderedNo
		'
		Me.optTenderedNo.BackColor = System.Drawing.SystemColors.Control
		Me.optTenderedNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optTenderedNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTenderedNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTenderedNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTenderedNo.Location = New System.Drawing.Point(120, 0)
		Me.optTenderedNo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optTenderedNo.Name = "optTenderedNo"
		Me.optTenderedNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTenderedNo.Size = New System.Drawing.Size(86, 34)
		Me.optTenderedNo.TabIndex = 4
		Me.optTenderedNo.TabStop = True
		Me.optTenderedNo.Text = "No"
		Me.ToolTip1.SetToolTip(Me.optTenderedNo, "Placards have not been tendered for this shipment.")
		Me.optTenderedNo.UseVisualStyleBackColor = False
		'
		'optTenderedYes
		'
		Me.optTenderedYes.BackColor = System.Drawing.SystemColors.Control
		Me.optTenderedYes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optTenderedYes.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTenderedYes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTenderedYes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTenderedYes.Location = New System.Drawing.Point(0, 0)
		Me.optTenderedYes.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optTenderedYes.Name = "optTenderedYes"
		Me.optTenderedYes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTenderedYes.Size = New System.Drawing.Size(96, 34)
		Me.optTenderedYes.TabIndex = 3
		Me.optTenderedYes.TabStop = True
		Me.optTenderedYes.Text = "Yes"
		Me.ToolTip1.SetToolTip(Me.optTenderedYes, "Placards have been tendered for this shipment.")
		Me.optTenderedYes.UseVisualStyleBackColor = False
		'
		'txtRoute
		'
		Me.txtRoute.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtRoute.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtRoute.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtRoute.CharacterTable = ""
		Me.txtRoute.FillChar = "_"
		Me.txtRoute.FocusSelect = False
		Me.txtRoute.Location = New System.Drawing.Point(158, 20)
		Me.txtRoute.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtRoute.Mask = ""
		Me.txtRoute.MaskChars = Nothing
		Me.txtRoute.MaxCharacters = 0
		Me.txtRoute.MaxLength = 0
		Me.txtRoute.MultiLine = False
		Me.txtRoute.Name = "txtRoute"
		Me.txtRoute.PasswordChar = ChrW(0)
		Me.txtRoute.SelLength = 0
		Me.txtRoute.SelStart = 0
		Me.txtRoute.SelText = ""
		Me.txtRoute.Size = New System.Drawing.Size(1290, 32)
		Me.txtRoute.TabIndex = 1
		Me.txtRoute.Tag = "1"
		Me.txtRoute.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtRoute.TextLength = 0
		Me.txtRoute.TextRaw = ""
		Me.txtRoute.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtRoute, "Enter the Route for this shipment.")
		Me.txtRoute.UseFillChar = False
		'
		'txtVehicle
		'
		Me.txtVehicle.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtVehicle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtVehicle.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtVehicle.CharacterTable = ""
		Me.txtVehicle.FillChar = "_"
		Me.txtVehicle.FocusSelect = False
		Me.txtVehicle.Location = New System.Drawing.Point(646, 20)
		Me.txtVehicle.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtVehicle.Mask = ""
		Me.txtVehicle.MaskChars = Nothing
		Me.txtVehicle.MaxCharacters = 0
		Me.txtVehicle.MaxLength = 0
		Me.txtVehicle.MultiLine = False
		Me.txtVehicle.Name = "txtVehicle"
		Me.txtVehicle.PasswordChar = ChrW(0)
		Me.txtVehicle.SelLength = 0
		Me.txtVehicle.SelStart = 0
		Me.txtVehicle.SelText = ""
		Me.txtVehicle.Size = New System.Drawing.Size(354, 64)
		Me.txtVehicle.TabIndex = 61
		Me.txtVehicle.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtVehicle.TextLength = 0
		Me.txtVehicle.TextRaw = ""
		Me.txtVehicle.ToolTip = ""
		Me.txtVehicle.UseFillChar = False
		Me.txtVehicle.Visible = False
		'
		'txtRemitCOD
		'
		Me.txtRemitCOD.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtRemitCOD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtRemitCOD.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtRemitCOD.CharacterTable = ""
		Me.txtRemitCOD.FillChar = "_"
		Me.txtRemitCOD.FocusSelect = False
		Me.txtRemitCOD.Location = New System.Drawing.Point(926, 132)
		Me.txtRemitCOD.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtRemitCOD.Mask = ""
		Me.txtRemitCOD.MaskChars = Nothing
		Me.txtRemitCOD.MaxCharacters = 0
		Me.txtRemitCOD.MaxLength = 0
		Me.txtRemitCOD.MultiLine = False
		Me.txtRemitCOD.Name = "txtRemitCOD"
		Me.txtRemitCOD.PasswordChar = ChrW(0)
		Me.txtRemitCOD.SelLength = 0
		Me.txtRemitCOD.SelStart = 0
		Me.txtRemitCOD.SelText = ""
		Me.txtRemitCOD.Size = New System.Drawing.Size(514, 32)
		Me.txtRemitCOD.TabIndex = 5
		Me.txtRemitCOD.Tag = "3"
		Me.txtRemitCOD.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtRemitCOD.TextLength = 0
		Me.txtRemitCOD.TextRaw = ""
		Me.txtRemitCOD.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtRemitCOD, "Send COD payment information to this address.")
		Me.txtRemitCOD.UseFillChar = False
		'
		'txtPerValue
		'
		Me.txtPerValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPerValue.CustomFormat = ""
		Me.txtPerValue.DecimalPlaces = 0
		Me.txtPerValue.FillColor = System.Drawing.SystemColors.Window
		Me.txtPerValue.FocusSelect = False
		Me.txtPerValue.Location = New System.Drawing.Point(166, 412)
		Me.txtPerValue.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtPerValue.MaxValue = 0
		Me.txtPerValue.MinValue = 0
		Me.txtPerValue.MoneyFormat = False
		Me.txtPerValue.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtPerValue.Name = "txtPerValue"
		Me.txtPerValue.SelText = ""
		Me.txtPerValue.Size = New System.Drawing.Size(138, 32)
		Me.txtPerValue.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtPerValue.SpinChange = 1
		Me.txtPerValue.TabIndex = 7
		Me.txtPerValue.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtPerValue.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtPerValue, "Number of items that are valued by the item on the left.")
		Me.txtPerValue.Value = 0
		'
		'txtCODAmt
		'
		Me.txtCODAmt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCODAmt.CustomFormat = ""
		Me.txtCODAmt.DecimalPlaces = 0
		Me.txtCODAmt.FillColor = System.Drawing.SystemColors.Window
		Me.txtCODAmt.FocusSelect = False
		Me.txtCODAmt.Location = New System.Drawing.Point(982, 220)
		Me.txtCODAmt.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtCODAmt.MaxValue = 0
		Me.txtCODAmt.MinValue = 0
		Me.txtCODAmt.MoneyFormat = False
		Me.txtCODAmt.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtCODAmt.Name = "txtCODAmt"
		Me.txtCODAmt.SelText = ""
		Me.txtCODAmt.Size = New System.Drawing.Size(154, 32)
		Me.txtCODAmt.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtCODAmt.SpinChange = 1
		Me.txtCODAmt.TabIndex = 9
		Me.txtCODAmt.Tag = "4"
		Me.txtCODAmt.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtCODAmt.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtCODAmt, "Enter the COD amout if to be shipped COD.")
		Me.txtCODAmt.Value = 0
		'
		'txtCODFee
		'
		Me.txtCODFee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCODFee.CustomFormat = ""
		Me.txtCODFee.DecimalPlaces = 0
		Me.txtCODFee.FillColor = System.Drawing.SystemColors.Window
		Me.txtCODFee.FocusSelect = False
		Me.txtCODFee.Location = New System.Drawing.Point(1318, 236)
		Me.txtCODFee.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtCODFee.MaxValue = 0
		Me.txtCODFee.MinValue = 0
		Me.txtCODFee.MoneyFormat = False
		Me.txtCODFee.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtCODFee.Name = "txtCODFee"
		Me.txtCODFee.SelText = ""
		Me.txtCODFee.Size = New System.Drawing.Size(162, 32)
		Me.txtCODFee.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtCODFee.SpinChange = 1
		Me.txtCODFee.TabIndex = 12
		Me.txtCODFee.Tag = "5"
		Me.txtCODFee.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtCODFee.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtCODFee, "COD FEE to collect or Prepaid.")
		Me.txtCODFee.Value = 0
		'
		'txtTotalCharges
		'
		Me.txtTotalCharges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTotalCharges.CustomFormat = ""
		Me.txtTotalCharges.DecimalPlaces = 0
		Me.txtTotalCharges.FillColor = System.Drawing.SystemColors.Window
		Me.txtTotalCharges.FocusSelect = False
		Me.txtTotalCharges.Location = New System.Drawing.Point(1318, 308)
		Me.txtTotalCharges.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtTotalCharges.MaxValue = 0
		Me.txtTotalCharges.MinValue = 0
		Me.txtTotalCharges.MoneyFormat = False
		Me.txtTotalCharges.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtTotalCharges.Name = "txtTotalCharges"
		Me.txtTotalCharges.SelText = ""
		Me.txtTotalCharges.Size = New System.Drawing.Size(162, 32)
		Me.txtTotalCharges.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtTotalCharges.SpinChange = 1
		Me.txtTotalCharges.TabIndex = 13
		Me.txtTotalCharges.Tag = "6"
		Me.txtTotalCharges.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtTotalCharges.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtTotalCharges, "Total Charges for this shipment.")
		Me.txtTotalCharges.Value = 0
		'
		'txtShipperPer
		'
		Me.txtShipperPer.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtShipperPer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtShipperPer.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtShipperPer.CharacterTable = ""
		Me.txtShipperPer.FillChar = "_"
		Me.txtShipperPer.FocusSelect = False
		Me.txtShipperPer.Location = New System.Drawing.Point(134, 684)
		Me.txtShipperPer.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtShipperPer.Mask = ""
		Me.txtShipperPer.MaskChars = Nothing
		Me.txtShipperPer.MaxCharacters = 0
		Me.txtShipperPer.MaxLength = 0
		Me.txtShipperPer.MultiLine = False
		Me.txtShipperPer.Name = "txtShipperPer"
		Me.txtShipperPer.PasswordChar = ChrW(0)
		Me.txtShipperPer.SelLength = 0
		Me.txtShipperPer.SelStart = 0
		Me.txtShipperPer.SelText = ""
		Me.txtShipperPer.Size = New System.Drawing.Size(610, 32)
		Me.txtShipperPer.TabIndex = 15
		Me.txtShipperPer.Tag = "7"
		Me.txtShipperPer.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtShipperPer.TextLength = 0
		Me.txtShipperPer.TextRaw = ""
		Me.txtShipperPer.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtShipperPer, "Shipper Per")
		Me.txtShipperPer.UseFillChar = False
		'
		'txtCarrier
		'
		Me.txtCarrier.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtCarrier.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCarrier.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtCarrier.CharacterTable = ""
		Me.txtCarrier.FillChar = "_"
		Me.txtCarrier.FocusSelect = False
		Me.txtCarrier.Location = New System.Drawing.Point(894, 636)
		Me.txtCarrier.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtCarrier.Mask = ""
		Me.txtCarrier.MaskChars = Nothing
		Me.txtCarrier.MaxCharacters = 0
		Me.txtCarrier.MaxLength = 0
		Me.txtCarrier.MultiLine = False
		Me.txtCarrier.Name = "txtCarrier"
		Me.txtCarrier.PasswordChar = ChrW(0)
		Me.txtCarrier.SelLength = 0
		Me.txtCarrier.SelStart = 0
		Me.txtCarrier.SelText = ""
		Me.txtCarrier.Size = New System.Drawing.Size(578, 32)
		Me.txtCarrier.TabIndex = 16
		Me.txtCarrier.Tag = "8"
		Me.txtCarrier.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtCarrier.TextLength = 0
		Me.txtCarrier.TextRaw = ""
		Me.txtCarrier.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtCarrier, "Shipped by this carrier.")
		Me.txtCarrier.UseFillChar = False
		'
		'txtCarrierPer
		'
		Me.txtCarrierPer.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtCarrierPer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCarrierPer.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Upper
		Me.txtCarrierPer.CharacterTable = ""
		Me.txtCarrierPer.FillChar = "_"
		Me.txtCarrierPer.FocusSelect = False
		Me.txtCarrierPer.Location = New System.Drawing.Point(894, 684)
		Me.txtCarrierPer.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtCarrierPer.Mask = ""
		Me.txtCarrierPer.MaskChars = Nothing
		Me.txtCarrierPer.MaxCharacters = 0
		Me.txtCarrierPer.MaxLength = 0
		Me.txtCarrierPer.MultiLine = False
		Me.txtCarrierPer.Name = "txtCarrierPer"
		Me.txtCarrierPer.PasswordChar = ChrW(0)
		Me.txtCarrierPer.SelLength = 0
		Me.txtCarrierPer.SelStart = 0
		Me.txtCarrierPer.SelText = ""
		Me.txtCarrierPer.Size = New System.Drawing.Size(578, 32)
		Me.txtCarrierPer.TabIndex = 17
		Me.txtCarrierPer.Tag = "9"
		Me.txtCarrierPer.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtCarrierPer.TextLength = 0
		Me.txtCarrierPer.TextRaw = ""
		Me.txtCarrierPer.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtCarrierPer, "Carrier Per.")
		Me.txtCarrierPer.UseFillChar = False
		'
		'_lblLabel_22
		'
		Me._lblLabel_22.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_22.Location = New System.Drawing.Point(782, 740)
		Me._lblLabel_22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_22.Name = "_lblLabel_22"
		Me._lblLabel_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_22.Size = New System.Drawing.Size(98, 26)
		Me._lblLabel_22.TabIndex = 100
		Me._lblLabel_22.Text = "Date"
		Me._lblLabel_22.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_21
		'
		Me._lblLabel_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_21.Location = New System.Drawing.Point(782, 692)
		Me._lblLabel_21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_21.Name = "_lblLabel_21"
		Me._lblLabel_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_21.Size = New System.Drawing.Size(98, 26)
		Me._lblLabel_21.TabIndex = 99
		Me._lblLabel_21.Tag = "9"
		Me._lblLabel_21.Text = "Per"
		Me._lblLabel_21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_20
		'
		Me._lblLabel_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_20.Location = New System.Drawing.Point(782, 644)
		Me._lblLabel_20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_20.Name = "_lblLabel_20"
		Me._lblLabel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_20.Size = New System.Drawing.Size(98, 26)
		Me._lblLabel_20.TabIndex = 98
		Me._lblLabel_20.Tag = "8"
		Me._lblLabel_20.Text = "Carrier"
		Me._lblLabel_20.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Line_14
		'
		Me._Line_14.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_14.Location = New System.Drawing.Point(-2, 780)
		Me._Line_14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_14.Name = "_Line_14"
		Me._Line_14.Size = New System.Drawing.Size(1488, 2)
		Me._Line_14.TabIndex = 101
		'
		'_Line_13
		'
		Me._Line_13.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_13.Location = New System.Drawing.Point(766, 620)
		Me._Line_13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_13.Name = "_Line_13"
		Me._Line_13.Size = New System.Drawing.Size(2, 160)
		Me._Line_13.TabIndex = 102
		'
		'_lblLabel_19
		'
		Me._lblLabel_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_19.Location = New System.Drawing.Point(6, 644)
		Me._lblLabel_19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_19.Name = "_lblLabel_19"
		Me._lblLabel_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_19.Size = New System.Drawing.Size(114, 26)
		Me._lblLabel_19.TabIndex = 97
		Me._lblLabel_19.Text = "Shipper"
		Me._lblLabel_19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_18
		'
		Me._lblLabel_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_18.Location = New System.Drawing.Point(6, 692)
		Me._lblLabel_18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_18.Name = "_lblLabel_18"
		Me._lblLabel_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_18.Size = New System.Drawing.Size(114, 26)
		Me._lblLabel_18.TabIndex = 96
		Me._lblLabel_18.Tag = "7"
		Me._lblLabel_18.Text = "Per"
		Me._lblLabel_18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Line_12
		'
		Me._Line_12.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_12.Location = New System.Drawing.Point(-2, 620)
		Me._Line_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_12.Name = "_Line_12"
		Me._Line_12.Size = New System.Drawing.Size(1488, 2)
		Me._Line_12.TabIndex = 103
		'
		'_lblLabel_17
		'
		Me._lblLabel_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_17.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_17.Location = New System.Drawing.Point(6, 468)
		Me._lblLabel_17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_17.Name = "_lblLabel_17"
		Me._lblLabel_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_17.Size = New System.Drawing.Size(1474, 146)
		Me._lblLabel_17.TabIndex = 95
		Me._lblLabel_17.Text = resources.GetString("_lblLabel_17.Text")
		'
		'_lblLabel_15
		'
		Me._lblLabel_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_15.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_15.Location = New System.Drawing.Point(1166, 388)
		Me._lblLabel_15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_15.Name = "_lblLabel_15"
		Me._lblLabel_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_15.Size = New System.Drawing.Size(154, 66)
		Me._lblLabel_15.TabIndex = 94
		Me._lblLabel_15.Text = "Freight Prepaid except when box at right is checked"
		'
		'_lblLabel_14
		'
		Me._lblLabel_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_14.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_14.Location = New System.Drawing.Point(870, 436)
		Me._lblLabel_14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_14.Name = "_lblLabel_14"
		Me._lblLabel_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_14.Size = New System.Drawing.Size(194, 18)
		Me._lblLabel_14.TabIndex = 93
		Me._lblLabel_14.Text = "signature of consignor"
		'
		'_Line_11
		'
		Me._Line_11.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_11.Location = New System.Drawing.Point(734, 428)
		Me._Line_11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_11.Name = "_Line_11"
		Me._Line_11.Size = New System.Drawing.Size(400, 2)
		Me._Line_11.TabIndex = 104
		'
		'_Line_10
		'
		Me._Line_10.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_10.Location = New System.Drawing.Point(1158, 356)
		Me._Line_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_10.Name = "_Line_10"
		Me._Line_10.Size = New System.Drawing.Size(360, 2)
		Me._Line_10.TabIndex = 105
		'
		'_Line_9
		'
		Me._Line_9.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_9.Location = New System.Drawing.Point(1158, 298)
		Me._Line_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_9.Name = "_Line_9"
		Me._Line_9.Size = New System.Drawing.Size(360, 2)
		Me._Line_9.TabIndex = 106
		'
		'_Line_8
		'
		Me._Line_8.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_8.Location = New System.Drawing.Point(1158, 196)
		Me._Line_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_8.Name = "_Line_8"
		Me._Line_8.Size = New System.Drawing.Size(2, 264)
		Me._Line_8.TabIndex = 107
		'
		'_Line_7
		'
		Me._Line_7.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_7.Location = New System.Drawing.Point(702, 260)
		Me._Line_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_7.Name = "_Line_7"
		Me._Line_7.Size = New System.Drawing.Size(416, 2)
		Me._Line_7.TabIndex = 108
		'
		'_Line_6
		'
		Me._Line_6.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_6.Location = New System.Drawing.Point(-2, 460)
		Me._Line_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_6.Name = "_Line_6"
		Me._Line_6.Size = New System.Drawing.Size(1488, 2)
		Me._Line_6.TabIndex = 109
		'
		'_lblLabel_13
		'
		Me._lblLabel_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_13.Location = New System.Drawing.Point(1254, 356)
		Me._lblLabel_13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_13.Name = "_lblLabel_13"
		Me._lblLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_13.Size = New System.Drawing.Size(162, 26)
		Me._lblLabel_13.TabIndex = 92
		Me._lblLabel_13.Text = "Freight Charges"
		'
		'_lblLabel_12
		'
		Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_12.Location = New System.Drawing.Point(1174, 314)
		Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_12.Name = "_lblLabel_12"
		Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_12.Size = New System.Drawing.Size(146, 26)
		Me._lblLabel_12.TabIndex = 91
		Me._lblLabel_12.Tag = "6"
		Me._lblLabel_12.Text = "Total Charges"
		'
		'_lblLabel_11
		'
		Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_11.Location = New System.Drawing.Point(1174, 204)
		Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_11.Name = "_lblLabel_11"
		Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_11.Size = New System.Drawing.Size(114, 26)
		Me._lblLabel_11.TabIndex = 89
		Me._lblLabel_11.Tag = "5"
		Me._lblLabel_11.Text = "COD FEE:"
		'
		'_lblLabel_10
		'
		Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_10.Location = New System.Drawing.Point(870, 220)
		Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_10.Name = "_lblLabel_10"
		Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_10.Size = New System.Drawing.Size(98, 34)
		Me._lblLabel_10.TabIndex = 88
		Me._lblLabel_10.Tag = "4"
		Me._lblLabel_10.Text = "AMT$"
		Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Line_5
		'
		Me._Line_5.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_5.Location = New System.Drawing.Point(318, 212)
		Me._Line_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_5.Name = "_Line_5"
		Me._Line_5.Size = New System.Drawing.Size(2, 256)
		Me._Line_5.TabIndex = 110
		'
		'_Line_4
		'
		Me._Line_4.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_4.Location = New System.Drawing.Point(-2, 212)
		Me._Line_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_4.Name = "_Line_4"
		Me._Line_4.Size = New System.Drawing.Size(704, 2)
		Me._Line_4.TabIndex = 111
		'
		'_lblLabel_9
		'
		Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_9.Location = New System.Drawing.Point(718, 268)
		Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_9.Name = "_lblLabel_9"
		Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_9.Size = New System.Drawing.Size(426, 130)
		Me._lblLabel_9.TabIndex = 87
		Me._lblLabel_9.Text = resources.GetString("_lblLabel_9.Text")
		'
		'_Line_3
		'
		Me._Line_3.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_3.Location = New System.Drawing.Point(702, 196)
		Me._Line_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_3.Name = "_Line_3"
		Me._Line_3.Size = New System.Drawing.Size(784, 2)
		Me._Line_3.TabIndex = 112
		'
		'_Line_2
		'
		Me._Line_2.BackColor = System.Drawing.Color.Red
		Me._Line_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Line_2.ForeColor = System.Drawing.Color.Black
		Me._Line_2.Location = New System.Drawing.Point(702, 116)
		Me._Line_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_2.Name = "_Line_2"
		Me._Line_2.Size = New System.Drawing.Size(0, 344)
		Me._Line_2.TabIndex = 113
		Me._Line_2.Text = "_Line_2"
		'
		'_Line_0
		'
		Me._Line_0.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_0.Location = New System.Drawing.Point(-10, 118)
		Me._Line_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_0.Name = "_Line_0"
		Me._Line_0.Size = New System.Drawing.Size(1496, 2)
		Me._Line_0.TabIndex = 114
		'
		'_lblLabel_8
		'
		Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_8.Location = New System.Drawing.Point(134, 420)
		Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_8.Name = "_lblLabel_8"
		Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_8.Size = New System.Drawing.Size(34, 18)
		Me._lblLabel_8.TabIndex = 86
		Me._lblLabel_8.Text = "Per"
		'
		'_Line_1
		'
		Me._Line_1.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line_1.Location = New System.Drawing.Point(422, 432)
		Me._Line_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._Line_1.Name = "_Line_1"
		Me._Line_1.Size = New System.Drawing.Size(264, 2)
		Me._Line_1.TabIndex = 115
		'
		'_lblLabel_7
		'
		Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_7.Location = New System.Drawing.Point(326, 412)
		Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_7.Name = "_lblLabel_7"
		Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_7.Size = New System.Drawing.Size(82, 18)
		Me._lblLabel_7.TabIndex = 85
		Me._lblLabel_7.Text = "Signature"
		'
		'_lblLabel_6
		'
		Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_6.Location = New System.Drawing.Point(334, 220)
		Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_6.Name = "_lblLabel_6"
		Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_6.Size = New System.Drawing.Size(354, 178)
		Me._lblLabel_6.TabIndex = 84
		Me._lblLabel_6.Text = resources.GetString("_lblLabel_6.Text")
		'
		'_lblLabel_5
		'
		Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_5.Location = New System.Drawing.Point(14, 220)
		Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_5.Name = "_lblLabel_5"
		Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_5.Size = New System.Drawing.Size(282, 170)
		Me._lblLabel_5.TabIndex = 83
		Me._lblLabel_5.Text = resources.GetString("_lblLabel_5.Text")
		'
		'_lblLabel_4
		'
		Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_4.Location = New System.Drawing.Point(750, 156)
		Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_4.Name = "_lblLabel_4"
		Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_4.Size = New System.Drawing.Size(154, 18)
		Me._lblLabel_4.TabIndex = 82
		Me._lblLabel_4.Text = "ADDRESS:"
		'
		'_lblLabel_1
		'
		Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_1.Location = New System.Drawing.Point(518, 28)
		Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_1.Name = "_lblLabel_1"
		Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_1.Size = New System.Drawing.Size(114, 26)
		Me._lblLabel_1.TabIndex = 78
		Me._lblLabel_1.Tag = "1"
		Me._lblLabel_1.Text = "Vehicle"
		Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lblLabel_1.Visible = False
		'
		'_lblLabel_3
		'
		Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_3.Location = New System.Drawing.Point(750, 132)
		Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_3.Name = "_lblLabel_3"
		Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_3.Size = New System.Drawing.Size(154, 18)
		Me._lblLabel_3.TabIndex = 81
		Me._lblLabel_3.Tag = "3"
		Me._lblLabel_3.Text = "REMIT C.O.D. TO:"
		'
		'_lblLabel_2
		'
		Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_2.Location = New System.Drawing.Point(6, 140)
		Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_2.Name = "_lblLabel_2"
		Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_2.Size = New System.Drawing.Size(298, 34)
		Me._lblLabel_2.TabIndex = 79
		Me._lblLabel_2.Text = "Placards Tendered"
		Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_0
		'
		Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_0.Location = New System.Drawing.Point(36, 28)
		Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_0.Name = "_lblLabel_0"
		Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_0.Size = New System.Drawing.Size(114, 26)
		Me._lblLabel_0.TabIndex = 77
		Me._lblLabel_0.Tag = "1"
		Me._lblLabel_0.Text = "Bill to:"
		Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(4, 76)
		Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(146, 26)
		Me.Label1.TabIndex = 117
		Me.Label1.Tag = "2"
		Me.Label1.Text = "Pallet Weight:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(296, 76)
		Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(62, 26)
		Me.Label2.TabIndex = 118
		Me.Label2.Tag = "0"
		Me.Label2.Text = "lbs"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtPalletWeight
		'
		Me.txtPalletWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPalletWeight.CustomFormat = ""
		Me.txtPalletWeight.DecimalPlaces = 2
		Me.txtPalletWeight.FillColor = System.Drawing.SystemColors.Window
		Me.txtPalletWeight.FocusSelect = False
		Me.txtPalletWeight.Location = New System.Drawing.Point(158, 70)
		Me.txtPalletWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtPalletWeight.MaxValue = 0
		Me.txtPalletWeight.MinValue = 0
		Me.txtPalletWeight.MoneyFormat = False
		Me.txtPalletWeight.MouseIcon = System.Windows.Forms.Cursors.Default
		Me.txtPalletWeight.Name = "txtPalletWeight"
		Me.txtPalletWeight.SelText = ""
		Me.txtPalletWeight.Size = New System.Drawing.Size(126, 32)
		Me.txtPalletWeight.Spin = CyleNix.clsControls.SpinType.Double
		Me.txtPalletWeight.SpinChange = 1
		Me.txtPalletWeight.TabIndex = 2
		Me.txtPalletWeight.Tag = "2"
		Me.txtPalletWeight.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtPalletWeight.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtPalletWeight, "Enter the pallet weight in lbs.")
		Me.txtPalletWeight.Value = 0
		'
		'frmTruckHighway
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(1510, 858)
		Me.Controls.Add(Me.txtPalletWeight)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmdAddBasic)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.chkFreightCollect)
		Me.Controls.Add(Me._fraFrame_1)
		Me.Controls.Add(Me.chkCOD)
		Me.Controls.Add(Me.txtValuePer)
		Me.Controls.Add(Me._fraFrame_0)
		Me.Controls.Add(Me.txtRoute)
		Me.Controls.Add(Me.txtVehicle)
		Me.Controls.Add(Me.txtRemitCOD)
		Me.Controls.Add(Me.txtPerValue)
		Me.Controls.Add(Me.txtCODAmt)
		Me.Controls.Add(Me.txtCODFee)
		Me.Controls.Add(Me.txtTotalCharges)
		Me.Controls.Add(Me.txtShipperPer)
		Me.Controls.Add(Me.txtCarrier)
		Me.Controls.Add(Me.txtCarrierPer)
		Me.Controls.Add(Me._lblLabel_22)
		Me.Controls.Add(Me._lblLabel_21)
		Me.Controls.Add(Me._lblLabel_20)
		Me.Controls.Add(Me._Line_14)
		Me.Controls.Add(Me._Line_13)
		Me.Controls.Add(Me._lblLabel_19)
		Me.Controls.Add(Me._lblLabel_18)
		Me.Controls.Add(Me._Line_12)
		Me.Controls.Add(Me._lblLabel_17)
		Me.Controls.Add(Me._lblLabel_15)
		Me.Controls.Add(Me._lblLabel_14)
		Me.Controls.Add(Me._Line_11)
		Me.Controls.Add(Me._Line_10)
		Me.Controls.Add(Me._Line_9)
		Me.Controls.Add(Me._Line_8)
		Me.Controls.Add(Me._Line_7)
		Me.Controls.Add(Me._Line_6)
		Me.Controls.Add(Me._lblLabel_13)
		Me.Controls.Add(Me._lblLabel_12)
		Me.Controls.Add(Me._lblLabel_11)
		Me.Controls.Add(Me._lblLabel_10)
		Me.Controls.Add(Me._Line_5)
		Me.Controls.Add(Me._Line_4)
		Me.Controls.Add(Me._lblLabel_9)
		Me.Controls.Add(Me._Line_3)
		Me.Controls.Add(Me._Line_2)
		Me.Controls.Add(Me._Line_0)
		Me.Controls.Add(Me._lblLabel_8)
		Me.Controls.Add(Me._Line_1)
		Me.Controls.Add(Me._lblLabel_7)
		Me.Controls.Add(Me._lblLabel_6)
		Me.Controls.Add(Me._lblLabel_5)
		Me.Controls.Add(Me._lblLabel_4)
		Me.Controls.Add(Me._lblLabel_1)
		Me.Controls.Add(Me._lblLabel_3)
		Me.Controls.Add(Me._lblLabel_2)
		Me.Controls.Add(Me._lblLabel_0)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTruckHighway"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Straight Bill of Lading"
		Me.ToolTip1.SetToolTip(Me, "This screen allows you to enter an additional items for a Straight Bill of Lading." & _
				"  You can also add additional information to the basic description by using the ""A" & _
				"dd to the Basic Description"" button.")
		Me._fraFrame_1.ResumeLayout(False)
		Me._fraFrame_0.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdAddBasic As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents chkFreightCollect As System.Windows.Forms.CheckBox
	Public WithEvents _fraFrame_1 As System.Windows.Forms.Panel
	Public WithEvents optPrepaid As System.Windows.Forms.RadioButton
	Public WithEvents optCollect As System.Windows.Forms.RadioButton
	Public WithEvents chkCOD As System.Windows.Forms.CheckBox
	Public WithEvents txtValuePer As CyleNix.ctlDoubleBox
	Public WithEvents _fraFrame_0 As System.Windows.Forms.Panel
	Public WithEvents optTenderedNo As System.Windows.Forms.RadioButton
	Public WithEvents optTenderedYes As System.Windows.Forms.RadioButton
	Public WithEvents txtRoute As CyleNix.ctlTextBox
	Public WithEvents txtVehicle As CyleNix.ctlTextBox
	Public WithEvents txtRemitCOD As CyleNix.ctlTextBox
	Public WithEvents txtPerValue As CyleNix.ctlDoubleBox
	Public WithEvents txtCODAmt As CyleNix.ctlDoubleBox
	Public WithEvents txtCODFee As CyleNix.ctlDoubleBox
	Public WithEvents txtTotalCharges As CyleNix.ctlDoubleBox
	Public WithEvents txtShipperPer As CyleNix.ctlTextBox
	Public WithEvents txtCarrier As CyleNix.ctlTextBox
	Public WithEvents txtCarrierPer As CyleNix.ctlTextBox
	Public WithEvents _lblLabel_22 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_21 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_20 As System.Windows.Forms.Label
	Public WithEvents _Line_14 As System.Windows.Forms.Label
	Public WithEvents _Line_13 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_19 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_18 As System.Windows.Forms.Label
	Public WithEvents _Line_12 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_17 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_15 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_14 As System.Windows.Forms.Label
	Public WithEvents _Line_11 As System.Windows.Forms.Label
	Public WithEvents _Line_10 As System.Windows.Forms.Label
	Public WithEvents _Line_9 As System.Windows.Forms.Label
	Public WithEvents _Line_8 As System.Windows.Forms.Label
	Public WithEvents _Line_7 As System.Windows.Forms.Label
	Public WithEvents _Line_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_13 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
	Public WithEvents _Line_5 As System.Windows.Forms.Label
	Public WithEvents _Line_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
	Public WithEvents _Line_3 As System.Windows.Forms.Label
	Public WithEvents _Line_2 As System.Windows.Forms.Label
	Public WithEvents _Line_0 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
	Public WithEvents _Line_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtPalletWeight As CyleNix.ctlDoubleBox
#End Region 
End Class
