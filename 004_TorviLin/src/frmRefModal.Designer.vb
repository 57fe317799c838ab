<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRefModal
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
        Me.ctlReference1 = New ctlReference
        Me.SuspendLayout()
        '
        'ctlReference1
        '
        Me.ctlReference1.CalcHeight = 134
        Me.ctlReference1.CalcWidth = 650
        Me.ctlReference1.HideAdd = False
        Me.ctlReference1.HideDelete = False
        Me.ctlReference1.HidePrint = False
        Me.ctlReference1.HideReplicate = False
        Me.ctlReference1.intDBType = 0
        Me.ctlReference1.Location = New System.Drawing.Point(12, 12)
        Me.ctlReference1.Name = "ctlReference1"
        Me.ctlReference1.QBAdvFindName = ""
        Me.ctlReference1.Size = New System.Drawing.Size(618, 382)
        Me.ctlReference1.strActivity = "NOACT"
        Me.ctlReference1.SysRowID = Nothing
        Me.ctlReference1.TabIndex = 0
        Me.ctlReference1.TableNumber = 0
        Me.ctlReference1.ViewOnly = False
        '
        'frmRefModal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 406)
        Me.Controls.Add(Me.ctlReference1)
        Me.Name = "frmRefModal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmRefModal"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctlReference1 As TorviLin.ctlReference
End Class
