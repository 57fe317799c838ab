<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMiscSecurityTree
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
        Me.CtlSecurityTree1 = New RenvoNia.ctlSecurityTree()
        Me.SuspendLayout()
        '
        'CtlSecurityTree1
        '
        Me.CtlSecurityTree1.Location = New System.Drawing.Point(12, 12)
        Me.CtlSecurityTree1.Name = "CtlSecurityTree1"
        Me.CtlSecurityTree1.Size = New System.Drawing.Size(507, 365)
        Me.CtlSecurityTree1.TabIndex = 1
        '
        'frmMiscSecurityTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(578, 390)
        Me.Controls.Add(Me.CtlSecurityTree1)
        Me.Name = "frmMiscSecurityTree"
        Me.Text = "Miscellaneous Security Tree"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlSecurityTree1 As RenvoNia.ctlSecurityTree
End Class
