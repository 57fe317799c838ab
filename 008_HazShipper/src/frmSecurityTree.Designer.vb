<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityTree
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
        Me.CtlSecurityTree1 = New RenvoNia.ctlSecurityTree
        Me.SuspendLayout()
        '
        'CtlSecurityTree1
        '
        Me.CtlSecurityTree1.Location = New System.Drawing.Point(3, 12)
        Me.CtlSecurityTree1.Name = "CtlSecurityTree1"
        Me.CtlSecurityTree1.Size = New System.Drawing.Size(507, 365)
        Me.CtlSecurityTree1.TabIndex = 0
        '
        'frmSecurityTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(564, 392)
        Me.Controls.Add(Me.CtlSecurityTree1)
        Me.Name = "frmSecurityTree"
        Me.ShowInTaskbar = False
        Me.Text = "Menu Security Tree"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlSecurityTree1 As RenvoNia.ctlSecurityTree
End Class
