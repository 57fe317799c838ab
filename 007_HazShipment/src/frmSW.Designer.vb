<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSW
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSW))
        Me.CtlReference1 = New TorviLin.ctlReference()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'CtlReference1
        '
        Me.CtlReference1.CalcHeight = 469
        Me.CtlReference1.CalcWidth = 2070
        Me.CtlReference1.HideAdd = False
        Me.CtlReference1.HideDelete = False
        Me.CtlReference1.HidePrint = False
        Me.CtlReference1.HideReplicate = False
        Me.CtlReference1.intDBType = 0
        Me.CtlReference1.Location = New System.Drawing.Point(4, 4)
        Me.CtlReference1.Name = "CtlReference1"
        Me.CtlReference1.QBAdvFindName = ""
        Me.CtlReference1.Size = New System.Drawing.Size(702, 362)
        Me.CtlReference1.strActivity = "NOACT"
        Me.CtlReference1.SysRowID = Nothing
        Me.CtlReference1.TabIndex = 0
        Me.CtlReference1.TableNumber = CType(0, Long)
        Me.CtlReference1.ViewOnly = False
        '
        'frmSW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(736, 404)
        Me.Controls.Add(Me.CtlReference1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSW"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSW"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlReference1 As TorviLin.ctlReference
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
