<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFedExFormLarge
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
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents lblCustomer As System.Windows.Forms.Label
	Public WithEvents _lblQtyUnits_2 As System.Windows.Forms.Label
	Public WithEvents _lblQtyUnits_1 As System.Windows.Forms.Label
	Public WithEvents _lblQtyUnits_0 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _ShipLine_1 As System.Windows.Forms.Label
	Public WithEvents _ShipLine_0 As System.Windows.Forms.Label
	Public WithEvents _lblShippingName_2 As System.Windows.Forms.Label
	Public WithEvents _lblShippingName_1 As System.Windows.Forms.Label
	Public WithEvents _lblShippingName_0 As System.Windows.Forms.Label
	Public WithEvents lblEmployeeName As System.Windows.Forms.Label
	Public WithEvents lblUPSBuild As System.Windows.Forms.Label
	Public WithEvents lblFedExNum As System.Windows.Forms.Label
	Public WithEvents lblUserField As System.Windows.Forms.Label
	Public WithEvents lblEmergencyNum As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFedExFormLarge))
		Me.cmdPreview = New System.Windows.Forms.Button()
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdPrint = New System.Windows.Forms.Button()
		Me.lblCustomer = New System.Windows.Forms.Label()
		Me._lblQtyUnits_2 = New System.Windows.Forms.Label()
		Me._lblQtyUnits_1 = New System.Windows.Forms.Label()
		Me._lblQtyUnits_0 = New System.Windows.Forms.Label()
		Me.Line1 = New System.Windows.Forms.Label()
		Me._ShipLine_1 = New System.Windows.Forms.Label()
		Me._ShipLine_0 = New System.Windows.Forms.Label()
		Me._lblShippingName_2 = New System.Windows.Forms.Label()
		Me._lblShippingName_1 = New System.Windows.Forms.Label()
		Me._lblShippingName_0 = New System.Windows.Forms.Label()
		Me.lblEmployeeName = New System.Windows.Forms.Label()
		Me.lblUPSBuild = New System.Windows.Forms.Label()
		Me.lblFedExNum = New System.Windows.Forms.Label()
		Me.lblUserField = New System.Windows.Forms.Label()
		Me.lblEmergencyNum = New System.Windows.Forms.Label()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdPreview
		'
		Me.cmdPreview.Location = New System.Drawing.Point(256, 349)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.Size = New System.Drawing.Size(97, 25)
		Me.cmdPreview.TabIndex = 21
		Me.cmdPreview.Text = "Preview/Align"
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(8, 349)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
		Me.cmdHelp.TabIndex = 23
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdExit
		'
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Location = New System.Drawing.Point(436, 349)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(97, 25)
		Me.cmdExit.TabIndex = 22
		Me.cmdExit.Text = "Exit"
		'
		'cmdPrint
		'
		Me.cmdPrint.Location = New System.Drawing.Point(148, 349)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(97, 25)
		Me.cmdPrint.TabIndex = 20
		Me.cmdPrint.Text = "Print"
		'
		'lblCustomer
		'
		Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
		Me.lblCustomer.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustomer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCustomer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustomer.Location = New System.Drawing.Point(44, 212)
		Me.lblCustomer.Name = "lblCustomer"
		Me.lblCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustomer.Size = New System.Drawing.Size(465, 13)
		Me.lblCustomer.TabIndex = 35
		Me.lblCustomer.Text = "Customer"
		'
		'_lblQtyUnits_2
		'
		Me._lblQtyUnits_2.BackColor = System.Drawing.Color.Transparent
		Me._lblQtyUnits_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblQtyUnits_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblQtyUnits_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblQtyUnits_2.Location = New System.Drawing.Point(456, 156)
		Me._lblQtyUnits_2.Name = "_lblQtyUnits_2"
		Me._lblQtyUnits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblQtyUnits_2.Size = New System.Drawing.Size(61, 17)
		Me._lblQtyUnits_2.TabIndex = 34
		Me._lblQtyUnits_2.Text = "Qty Units"
		Me._lblQtyUnits_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblQtyUnits_2.Visible = False
		'
		'_lblQtyUnits_1
		'
		Me._lblQtyUnits_1.BackColor = System.Drawing.Color.Transparent
		Me._lblQtyUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblQtyUnits_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblQtyUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblQtyUnits_1.Location = New System.Drawing.Point(456, 112)
		Me._lblQtyUnits_1.Name = "_lblQtyUnits_1"
		Me._lblQtyUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblQtyUnits_1.Size = New System.Drawing.Size(61, 17)
		Me._lblQtyUnits_1.TabIndex = 33
		Me._lblQtyUnits_1.Text = "Qty Units"
		Me._lblQtyUnits_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblQtyUnits_1.Visible = False
		'
		'_lblQtyUnits_0
		'
		Me._lblQtyUnits_0.BackColor = System.Drawing.Color.Transparent
		Me._lblQtyUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblQtyUnits_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblQtyUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblQtyUnits_0.Location = New System.Drawing.Point(456, 72)
		Me._lblQtyUnits_0.Name = "_lblQtyUnits_0"
		Me._lblQtyUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblQtyUnits_0.Size = New System.Drawing.Size(61, 17)
		Me._lblQtyUnits_0.TabIndex = 32
		Me._lblQtyUnits_0.Text = "Qty Units"
		Me._lblQtyUnits_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._lblQtyUnits_0.Visible = False
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(0, 332)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(540, 1)
		Me.Line1.TabIndex = 36
		'
		'_ShipLine_1
		'
		Me._ShipLine_1.BackColor = System.Drawing.SystemColors.WindowText
		Me._ShipLine_1.Location = New System.Drawing.Point(40, 152)
		Me._ShipLine_1.Name = "_ShipLine_1"
		Me._ShipLine_1.Size = New System.Drawing.Size(476, 1)
		Me._ShipLine_1.TabIndex = 37
		Me._ShipLine_1.Visible = False
		'
		'_ShipLine_0
		'
		Me._ShipLine_0.BackColor = System.Drawing.SystemColors.WindowText
		Me._ShipLine_0.Location = New System.Drawing.Point(40, 108)
		Me._ShipLine_0.Name = "_ShipLine_0"
		Me._ShipLine_0.Size = New System.Drawing.Size(476, 1)
		Me._ShipLine_0.TabIndex = 38
		Me._ShipLine_0.Visible = False
		'
		'_lblShippingName_2
		'
		Me._lblShippingName_2.BackColor = System.Drawing.Color.Transparent
		Me._lblShippingName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblShippingName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblShippingName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblShippingName_2.Location = New System.Drawing.Point(44, 156)
		Me._lblShippingName_2.Name = "_lblShippingName_2"
		Me._lblShippingName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblShippingName_2.Size = New System.Drawing.Size(385, 41)
		Me._lblShippingName_2.TabIndex = 31
		Me._lblShippingName_2.Text = "Shipping Name"
		Me._lblShippingName_2.Visible = False
		'
		'_lblShippingName_1
		'
		Me._lblShippingName_1.BackColor = System.Drawing.Color.Transparent
		Me._lblShippingName_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblShippingName_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblShippingName_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblShippingName_1.Location = New System.Drawing.Point(44, 112)
		Me._lblShippingName_1.Name = "_lblShippingName_1"
		Me._lblShippingName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblShippingName_1.Size = New System.Drawing.Size(385, 37)
		Me._lblShippingName_1.TabIndex = 30
		Me._lblShippingName_1.Text = "Shipping Name"
		Me._lblShippingName_1.Visible = False
		'
		'_lblShippingName_0
		'
		Me._lblShippingName_0.BackColor = System.Drawing.Color.Transparent
		Me._lblShippingName_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblShippingName_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblShippingName_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblShippingName_0.Location = New System.Drawing.Point(44, 72)
		Me._lblShippingName_0.Name = "_lblShippingName_0"
		Me._lblShippingName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblShippingName_0.Size = New System.Drawing.Size(385, 37)
		Me._lblShippingName_0.TabIndex = 29
		Me._lblShippingName_0.Text = "Shipping Name"
		Me._lblShippingName_0.Visible = False
		'
		'lblEmployeeName
		'
		Me.lblEmployeeName.BackColor = System.Drawing.Color.Transparent
		Me.lblEmployeeName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmployeeName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEmployeeName.Location = New System.Drawing.Point(372, 268)
		Me.lblEmployeeName.Name = "lblEmployeeName"
		Me.lblEmployeeName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEmployeeName.Size = New System.Drawing.Size(141, 37)
		Me.lblEmployeeName.TabIndex = 28
		Me.lblEmployeeName.Text = "Employee Name"
		'
		'lblUPSBuild
		'
		Me.lblUPSBuild.BackColor = System.Drawing.Color.Transparent
		Me.lblUPSBuild.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUPSBuild.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUPSBuild.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUPSBuild.Location = New System.Drawing.Point(44, 240)
		Me.lblUPSBuild.Name = "lblUPSBuild"
		Me.lblUPSBuild.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUPSBuild.Size = New System.Drawing.Size(465, 13)
		Me.lblUPSBuild.TabIndex = 27
		Me.lblUPSBuild.Text = "UPS Build"
		'
		'lblFedExNum
		'
		Me.lblFedExNum.BackColor = System.Drawing.Color.Transparent
		Me.lblFedExNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFedExNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFedExNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFedExNum.Location = New System.Drawing.Point(400, 22)
		Me.lblFedExNum.Name = "lblFedExNum"
		Me.lblFedExNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFedExNum.Size = New System.Drawing.Size(113, 23)
		Me.lblFedExNum.TabIndex = 26
		Me.lblFedExNum.Text = "FedEx #"
		'
		'lblUserField
		'
		Me.lblUserField.BackColor = System.Drawing.Color.Transparent
		Me.lblUserField.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUserField.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUserField.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUserField.Location = New System.Drawing.Point(192, 22)
		Me.lblUserField.Name = "lblUserField"
		Me.lblUserField.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUserField.Size = New System.Drawing.Size(197, 23)
		Me.lblUserField.TabIndex = 25
		Me.lblUserField.Text = "UserField"
		'
		'lblEmergencyNum
		'
		Me.lblEmergencyNum.BackColor = System.Drawing.Color.Transparent
		Me.lblEmergencyNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEmergencyNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmergencyNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEmergencyNum.Location = New System.Drawing.Point(44, 22)
		Me.lblEmergencyNum.Name = "lblEmergencyNum"
		Me.lblEmergencyNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEmergencyNum.Size = New System.Drawing.Size(137, 25)
		Me.lblEmergencyNum.TabIndex = 24
		Me.lblEmergencyNum.Text = "Emergency Number"
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(0, 0)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(540, 330)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Image1.TabIndex = 39
		Me.Image1.TabStop = False
		'
		'frmFedExFormLarge
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(540, 379)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdPreview)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.lblCustomer)
		Me.Controls.Add(Me._lblQtyUnits_2)
		Me.Controls.Add(Me._lblQtyUnits_1)
		Me.Controls.Add(Me._lblQtyUnits_0)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me._ShipLine_1)
		Me.Controls.Add(Me._ShipLine_0)
		Me.Controls.Add(Me._lblShippingName_2)
		Me.Controls.Add(Me._lblShippingName_1)
		Me.Controls.Add(Me._lblShippingName_0)
		Me.Controls.Add(Me.lblEmployeeName)
		Me.Controls.Add(Me.lblUPSBuild)
		Me.Controls.Add(Me.lblFedExNum)
		Me.Controls.Add(Me.lblUserField)
		Me.Controls.Add(Me.lblEmergencyNum)
		Me.Controls.Add(Me.Image1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmFedExFormLarge"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "FedEx Form (OP-900LG)"
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
