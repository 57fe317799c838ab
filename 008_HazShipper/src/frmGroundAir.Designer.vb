Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroundAir
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroundAir))
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdNo = New System.Windows.Forms.Button
		Me.cmdYes = New System.Windows.Forms.Button
		Me.optAir = New System.Windows.Forms.RadioButton
		Me.optGround = New System.Windows.Forms.RadioButton
		Me.lblType = New System.Windows.Forms.Label
		Me.lblTitle = New System.Windows.Forms.Label
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SuspendLayout()
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(4, 120)
		Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(134, 42)
		Me.cmdHelp.TabIndex = 11
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cmdNo
		'
		Me.cmdNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdNo.Location = New System.Drawing.Point(396, 120)
		Me.cmdNo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdNo.Name = "cmdNo"
		Me.cmdNo.Size = New System.Drawing.Size(98, 42)
		Me.cmdNo.TabIndex = 10
		Me.cmdNo.Text = "Cancel"
		'
		'cmdYes
		'
		Me.cmdYes.Location = New System.Drawing.Point(268, 120)
		Me.cmdYes.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdYes.Name = "cmdYes"
		Me.cmdYes.Size = New System.Drawing.Size(98, 42)
		Me.cmdYes.TabIndex = 9
		Me.cmdYes.Text = "OK"
		'
		'optAir
		'
		Me.optAir.BackColor = System.Drawing.SystemColors.Control
		Me.optAir.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAir.Location = New System.Drawing.Point(468, 64)
		Me.optAir.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optAir.Name = "optAir"
		Me.optAir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAir.Size = New System.Drawing.Size(146, 34)
		Me.optAir.TabIndex = 8
		Me.optAir.TabStop = True
		Me.optAir.Text = "UPS Air"
		Me.optAir.UseVisualStyleBackColor = False
		'
		'optGround
		'
		Me.optGround.BackColor = System.Drawing.SystemColors.Control
		Me.optGround.Checked = True
		Me.optGround.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGround.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optGround.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGround.Location = New System.Drawing.Point(276, 64)
		Me.optGround.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.optGround.Name = "optGround"
		Me.optGround.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGround.Size = New System.Drawing.Size(162, 34)
		Me.optGround.TabIndex = 7
		Me.optGround.TabStop = True
		Me.optGround.Text = "UPS Ground"
		Me.optGround.UseVisualStyleBackColor = False
		'
		'lblType
		'
		Me.lblType.BackColor = System.Drawing.SystemColors.Control
		Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.Location = New System.Drawing.Point(116, 64)
		Me.lblType.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblType.Name = "lblType"
		Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblType.Size = New System.Drawing.Size(138, 26)
		Me.lblType.TabIndex = 13
		Me.lblType.Text = "Type"
		Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(12, 8)
		Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(746, 26)
		Me.lblTitle.TabIndex = 12
		Me.lblTitle.Text = "This Will Update and Clear Daily Files. Do you wish to continue?"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmGroundAir
		'
		Me.AcceptButton = Me.cmdYes
		Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.CancelButton = Me.cmdNo
		Me.ClientSize = New System.Drawing.Size(760, 168)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdNo)
		Me.Controls.Add(Me.cmdYes)
		Me.Controls.Add(Me.optAir)
		Me.Controls.Add(Me.optGround)
		Me.Controls.Add(Me.lblType)
		Me.Controls.Add(Me.lblTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.Name = "frmGroundAir"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Haz-Shipper"
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdNo As System.Windows.Forms.Button
	Public WithEvents cmdYes As System.Windows.Forms.Button
	Public WithEvents optAir As System.Windows.Forms.RadioButton
	Public WithEvents optGround As System.Windows.Forms.RadioButton
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
