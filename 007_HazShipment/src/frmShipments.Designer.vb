<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipments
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
        Me.ctlHaz_Shipment1 = New Haz_Shipment.ctlHaz_Shipment
        Me.SuspendLayout()
        '
        'ctlHaz_Shipment1
        '
        Me.ctlHaz_Shipment1.Location = New System.Drawing.Point(-1, 0)
        Me.ctlHaz_Shipment1.Name = "ctlHaz_Shipment1"
        Me.ctlHaz_Shipment1.Size = New System.Drawing.Size(616, 355)
        Me.ctlHaz_Shipment1.TabIndex = 0
        '
        'frmShipments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(564, 356)
        Me.Controls.Add(Me.ctlHaz_Shipment1)
        Me.Name = "frmShipments"
        Me.Text = "Haz-Shipper Shipment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctlHaz_Shipment1 As Haz_Shipment.ctlHaz_Shipment
End Class
