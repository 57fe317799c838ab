<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUpdateCustomer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CtlHaz_Shipment1 = New Haz_Shipment.ctlHaz_Shipment
		Me.SuspendLayout()
		'
		'CtlHaz_Shipment1
		'
		Me.CtlHaz_Shipment1.Location = New System.Drawing.Point(0, 2)
		Me.CtlHaz_Shipment1.Name = "CtlHaz_Shipment1"
		Me.CtlHaz_Shipment1.Size = New System.Drawing.Size(562, 355)
		Me.CtlHaz_Shipment1.TabIndex = 0
		'
		'frmUpdateCustomer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(563, 356)
		Me.Controls.Add(Me.CtlHaz_Shipment1)
		Me.Name = "frmUpdateCustomer"
		Me.Text = "Update Customer"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CtlHaz_Shipment1 As Haz_Shipment.ctlHaz_Shipment
End Class
