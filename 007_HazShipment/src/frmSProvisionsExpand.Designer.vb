<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSProvisionsExpand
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
		Me.txtSpecialProvision = New System.Windows.Forms.RichTextBox()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'txtSpecialProvision
		'
		Me.txtSpecialProvision.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpecialProvision.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSpecialProvision.Location = New System.Drawing.Point(11, 6)
		Me.txtSpecialProvision.Name = "txtSpecialProvision"
		Me.txtSpecialProvision.ReadOnly = True
		Me.txtSpecialProvision.Size = New System.Drawing.Size(341, 201)
		Me.txtSpecialProvision.TabIndex = 3
		Me.txtSpecialProvision.TabStop = False
		Me.txtSpecialProvision.Text = ""
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(127, 222)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(113, 25)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "OK"
		'
		'frmSProvisionsExpand
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(362, 252)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtSpecialProvision)
		Me.Controls.Add(Me.cmdOK)
		Me.Name = "frmSProvisionsExpand"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Special Provision"
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents txtSpecialProvision As System.Windows.Forms.RichTextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
#End Region 
End Class
