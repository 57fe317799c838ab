Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupUsers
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupUsers))
		Me.CtlGroupUsers1 = New RenvoNia.ctlGroupUsers
		Me.SuspendLayout()
		'
		'CtlGroupUsers1
		'
		Me.CtlGroupUsers1.GroupNbr = CType(0, Long)
		Me.CtlGroupUsers1.Location = New System.Drawing.Point(4, 4)
		Me.CtlGroupUsers1.Name = "CtlGroupUsers1"
		Me.CtlGroupUsers1.Size = New System.Drawing.Size(443, 282)
		Me.CtlGroupUsers1.TabIndex = 0
		'
		'frmGroupUsers
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(443, 279)
		Me.Controls.Add(Me.CtlGroupUsers1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmGroupUsers"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "User Selection Screen"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CtlGroupUsers1 As RenvoNia.ctlGroupUsers
End Class
