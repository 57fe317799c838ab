<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUPSLaserVALVIDOR
#Region "Windows Form Designer generated code "
	Public Sub New()
        MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUPSLaserVALVIDOR))
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblER = New System.Windows.Forms.Label
        Me.lblShippingName = New System.Windows.Forms.Label
        Me.lblAir2 = New System.Windows.Forms.Label
        Me.lblAir1 = New System.Windows.Forms.Label
        Me.lblEmergencyNum = New System.Windows.Forms.Label
        Me.lblCustName = New System.Windows.Forms.Label
        Me.lblUPSNum = New System.Windows.Forms.Label
        Me.lblEmployeeName = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(195, 400)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(95, 25)
        Me.cmdPreview.TabIndex = 15
        Me.cmdPreview.Text = "Preview/Align"
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(7, 400)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 25
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(95, 400)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(95, 25)
        Me.cmdPrint.TabIndex = 14
        Me.cmdPrint.Text = "Print"
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(319, 400)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(73, 25)
        Me.cmdExit.TabIndex = 16
        Me.cmdExit.Text = "Exit"
        '
        'lblER
        '
        Me.lblER.BackColor = System.Drawing.Color.White
        Me.lblER.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblER.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblER.Location = New System.Drawing.Point(128, 72)
        Me.lblER.Name = "lblER"
        Me.lblER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblER.Size = New System.Drawing.Size(127, 11)
        Me.lblER.TabIndex = 26
        Me.lblER.Text = "Emergency Registrant Number"
        '
        'lblShippingName
        '
        Me.lblShippingName.BackColor = System.Drawing.Color.Transparent
        Me.lblShippingName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShippingName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShippingName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShippingName.Location = New System.Drawing.Point(34, 108)
        Me.lblShippingName.Name = "lblShippingName"
        Me.lblShippingName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShippingName.Size = New System.Drawing.Size(337, 145)
        Me.lblShippingName.TabIndex = 24
        Me.lblShippingName.Text = "Shipping Name"
        '
        'lblAir2
        '
        Me.lblAir2.BackColor = System.Drawing.Color.Transparent
        Me.lblAir2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAir2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAir2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAir2.Location = New System.Drawing.Point(330, 77)
        Me.lblAir2.Name = "lblAir2"
        Me.lblAir2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAir2.Size = New System.Drawing.Size(44, 14)
        Me.lblAir2.TabIndex = 23
        Me.lblAir2.Text = "XXXX"
        '
        'lblAir1
        '
        Me.lblAir1.BackColor = System.Drawing.Color.Transparent
        Me.lblAir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAir1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAir1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAir1.Location = New System.Drawing.Point(281, 77)
        Me.lblAir1.Name = "lblAir1"
        Me.lblAir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAir1.Size = New System.Drawing.Size(44, 14)
        Me.lblAir1.TabIndex = 22
        Me.lblAir1.Text = "XXXX"
        '
        'lblEmergencyNum
        '
        Me.lblEmergencyNum.BackColor = System.Drawing.Color.Transparent
        Me.lblEmergencyNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmergencyNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergencyNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmergencyNum.Location = New System.Drawing.Point(141, 58)
        Me.lblEmergencyNum.Name = "lblEmergencyNum"
        Me.lblEmergencyNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmergencyNum.Size = New System.Drawing.Size(124, 13)
        Me.lblEmergencyNum.TabIndex = 21
        Me.lblEmergencyNum.Text = "Emergency Number"
        '
        'lblCustName
        '
        Me.lblCustName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustName.Location = New System.Drawing.Point(34, 82)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustName.Size = New System.Drawing.Size(229, 13)
        Me.lblCustName.TabIndex = 20
        Me.lblCustName.Text = "Customer"
        '
        'lblUPSNum
        '
        Me.lblUPSNum.BackColor = System.Drawing.Color.Transparent
        Me.lblUPSNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPSNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPSNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPSNum.Location = New System.Drawing.Point(34, 58)
        Me.lblUPSNum.Name = "lblUPSNum"
        Me.lblUPSNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPSNum.Size = New System.Drawing.Size(93, 13)
        Me.lblUPSNum.TabIndex = 19
        Me.lblUPSNum.Text = "UPS #"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmployeeName.Location = New System.Drawing.Point(38, 320)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmployeeName.Size = New System.Drawing.Size(169, 17)
        Me.lblEmployeeName.TabIndex = 18
        Me.lblEmployeeName.Text = "Employee Name"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(218, 320)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(61, 17)
        Me.lblDate.TabIndex = 17
        Me.lblDate.Text = "Date"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(402, 394)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 27
        Me.Image1.TabStop = False
        '
        'frmUPSLaserVALVIDOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(401, 437)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lblER)
        Me.Controls.Add(Me.lblShippingName)
        Me.Controls.Add(Me.lblAir2)
        Me.Controls.Add(Me.lblAir1)
        Me.Controls.Add(Me.lblEmergencyNum)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.lblUPSNum)
        Me.Controls.Add(Me.lblEmployeeName)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Image1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmUPSLaserVALVIDOR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UPS Laser Form"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents lblER As System.Windows.Forms.Label
	Public WithEvents lblShippingName As System.Windows.Forms.Label
	Public WithEvents lblAir2 As System.Windows.Forms.Label
	Public WithEvents lblAir1 As System.Windows.Forms.Label
	Public WithEvents lblEmergencyNum As System.Windows.Forms.Label
	Public WithEvents lblCustName As System.Windows.Forms.Label
	Public WithEvents lblUPSNum As System.Windows.Forms.Label
	Public WithEvents lblEmployeeName As System.Windows.Forms.Label
	Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
