Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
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
		Me.txtLicense = New System.Windows.Forms.RichTextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'txtLicense
		'
		Me.txtLicense.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLicense.Location = New System.Drawing.Point(8, 9)
		Me.txtLicense.Name = "txtLicense"
		Me.txtLicense.Size = New System.Drawing.Size(669, 381)
		Me.txtLicense.TabIndex = 3
		Me.txtLicense.Text = ""
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(294, 397)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(97, 25)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "OK"
		'
		'frmLicense
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(685, 431)
		Me.Controls.Add(Me.txtLicense)
		Me.Controls.Add(Me.cmdOK)
		Me.Name = "frmLicense"
		Me.ShowInTaskbar = False
		Me.Text = "License Agreement"
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents txtLicense As System.Windows.Forms.RichTextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
End Class
