<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ctlSearch1 = New ZenveTec.ctlSearch()
        Me.SuspendLayout()
        '
        'ctlSearch1
        '
        Me.ctlSearch1.Location = New System.Drawing.Point(0, 0)
        Me.ctlSearch1.Name = "ctlSearch1"
        Me.ctlSearch1.Size = New System.Drawing.Size(555, 111)
        Me.ctlSearch1.TabIndex = 0
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.ctlSearch1)
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search Condition"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctlSearch1 As ZenveTec.ctlSearch
#End Region
End Class
