Imports HazShipper
Namespace Global.VelsaRia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartupWizard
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartupWizard))
		Me.Picture1 = New System.Windows.Forms.Panel()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.cmdBack = New System.Windows.Forms.Button()
		Me.lblText = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.Picture2 = New System.Windows.Forms.PictureBox()
		Me.cmdEmployees = New System.Windows.Forms.Button()
		Me.picRef = New System.Windows.Forms.Panel()
		Me.ctlReference1 = New TorviLin.ctlReference()
		Me.img16BitColor = New System.Windows.Forms.PictureBox()
		Me.Picture1.SuspendLayout()
		CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.picRef.SuspendLayout()
		CType(Me.img16BitColor, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Control
		Me.Picture1.Controls.Add(Me.cmdExit)
		Me.Picture1.Controls.Add(Me.cmdNext)
		Me.Picture1.Controls.Add(Me.cmdBack)
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(-6, 325)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(569, 53)
		Me.Picture1.TabIndex = 10
		Me.Picture1.TabStop = True
		'
		'cmdExit
		'
		Me.cmdExit.Location = New System.Drawing.Point(468, 16)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(73, 25)
		Me.cmdExit.TabIndex = 2
		Me.cmdExit.Text = "Exit"
		'
		'cmdNext
		'
		Me.cmdNext.Location = New System.Drawing.Point(376, 16)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(73, 25)
		Me.cmdNext.TabIndex = 0
		Me.cmdNext.Text = "Next >"
		'
		'cmdBack
		'
		Me.cmdBack.Location = New System.Drawing.Point(304, 16)
		Me.cmdBack.Name = "cmdBack"
		Me.cmdBack.Size = New System.Drawing.Size(73, 25)
		Me.cmdBack.TabIndex = 1
		Me.cmdBack.Text = "< Back"
		'
		'lblText
		'
		Me.lblText.BackColor = System.Drawing.SystemColors.Window
		Me.lblText.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblText.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblText.Location = New System.Drawing.Point(218, 56)
		Me.lblText.Name = "lblText"
		Me.lblText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblText.Size = New System.Drawing.Size(331, 241)
		Me.lblText.TabIndex = 12
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Window
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.lblTitle.Location = New System.Drawing.Point(238, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(285, 49)
		Me.lblTitle.TabIndex = 11
		Me.lblTitle.Text = "Welcome to the VelsaRia Startup Wizard"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Picture2
		'
		Me.Picture2.BackColor = System.Drawing.SystemColors.Control
		Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture2.Location = New System.Drawing.Point(196, -8)
		Me.Picture2.Name = "Picture2"
		Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture2.Size = New System.Drawing.Size(2, 318)
		Me.Picture2.TabIndex = 13
		Me.Picture2.TabStop = False
		'
		'cmdEmployees
		'
		Me.cmdEmployees.Location = New System.Drawing.Point(214, 272)
		Me.cmdEmployees.Name = "cmdEmployees"
		Me.cmdEmployees.Size = New System.Drawing.Size(137, 25)
		Me.cmdEmployees.TabIndex = 14
		Me.cmdEmployees.Text = "Add Employees"
		Me.cmdEmployees.Visible = False
		'
		'picRef
		'
		Me.picRef.BackColor = System.Drawing.SystemColors.Control
		Me.picRef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picRef.Controls.Add(Me.ctlReference1)
		Me.picRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.picRef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picRef.Location = New System.Drawing.Point(218, 96)
		Me.picRef.Name = "picRef"
		Me.picRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picRef.Size = New System.Drawing.Size(337, 189)
		Me.picRef.TabIndex = 15
		Me.picRef.TabStop = True
		Me.picRef.Visible = False
		'
		'ctlReference1
		'
		Me.ctlReference1.CalcHeight = CType(268, Long)
		Me.ctlReference1.CalcWidth = CType(1374, Long)
		Me.ctlReference1.HideAdd = False
		Me.ctlReference1.HideDelete = False
		Me.ctlReference1.HidePrint = False
		Me.ctlReference1.HideReplicate = False
		Me.ctlReference1.intDBType = 0
		Me.ctlReference1.Location = New System.Drawing.Point(0, 8)
		Me.ctlReference1.Name = "ctlReference1"
		Me.ctlReference1.QBAdvFindName = ""
		Me.ctlReference1.Size = New System.Drawing.Size(305, 161)
		Me.ctlReference1.strActivity = "NOACT"
		Me.ctlReference1.SysRowID = Nothing
		Me.ctlReference1.TabIndex = 9
		Me.ctlReference1.TableNumber = 0
		Me.ctlReference1.ViewOnly = False
		'
		'img16BitColor
		'
		Me.img16BitColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.img16BitColor.Image = CType(resources.GetObject("img16BitColor.Image"), System.Drawing.Image)
		Me.img16BitColor.Location = New System.Drawing.Point(-6, -1)
		Me.img16BitColor.Name = "img16BitColor"
		Me.img16BitColor.Size = New System.Drawing.Size(204, 326)
		Me.img16BitColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.img16BitColor.TabIndex = 16
		Me.img16BitColor.TabStop = False
		'
		'frmStartupWizard
		'
		Me.AcceptButton = Me.cmdNext
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.CancelButton = Me.cmdExit
		' CancelButton gives Exit DialogResult.Cancel, which would close the wizard whatever Exit's question is answered.
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.None
		Me.ClientSize = New System.Drawing.Size(556, 377)
		Me.ControlBox = False
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.Picture2)
		Me.Controls.Add(Me.cmdEmployees)
		Me.Controls.Add(Me.picRef)
		Me.Controls.Add(Me.img16BitColor)
		Me.Controls.Add(Me.lblText)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmStartupWizard"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "VelsaRia Startup Wizard"
		Me.Picture1.ResumeLayout(False)
		CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.picRef.ResumeLayout(False)
		CType(Me.img16BitColor, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents lblText As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents Picture2 As System.Windows.Forms.PictureBox
	Public WithEvents cmdEmployees As System.Windows.Forms.Button
	Public WithEvents picRef As System.Windows.Forms.Panel
	Public WithEvents ctlReference1 As TorviLin.ctlReference
	Public WithEvents img16BitColor As System.Windows.Forms.PictureBox
#End Region
End Class
End Namespace
