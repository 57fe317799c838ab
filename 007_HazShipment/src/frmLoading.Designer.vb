Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoading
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoading))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.txtOneMomentPlease = New System.Windows.Forms.Label
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(17, 23)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(32, 32)
		Me.Image1.TabIndex = 2
		Me.Image1.TabStop = False
		'
		'txtOneMomentPlease
		'
		Me.txtOneMomentPlease.BackColor = System.Drawing.Color.Transparent
		Me.txtOneMomentPlease.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtOneMomentPlease.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOneMomentPlease.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtOneMomentPlease.Location = New System.Drawing.Point(59, 29)
		Me.txtOneMomentPlease.Name = "txtOneMomentPlease"
		Me.txtOneMomentPlease.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOneMomentPlease.Size = New System.Drawing.Size(163, 21)
		Me.txtOneMomentPlease.TabIndex = 1
		Me.txtOneMomentPlease.Text = "One Moment Please..."
		'
		'frmLoading
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(238, 79)
		Me.ControlBox = False
		Me.Controls.Add(Me.Image1)
		Me.Controls.Add(Me.txtOneMomentPlease)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLoading"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "One Moment"
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents txtOneMomentPlease As System.Windows.Forms.Label
End Class
