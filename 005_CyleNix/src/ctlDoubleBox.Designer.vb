<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDoubleBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtNumericBox = New System.Windows.Forms.NumericUpDown()
        Me.txtTextBox = New System.Windows.Forms.TextBox()
        CType(Me.txtNumericBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNumericBox
        '
        Me.txtNumericBox.Location = New System.Drawing.Point(16, 19)
        Me.txtNumericBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txtNumericBox.Minimum = New Decimal(New Integer() {1410065407, 2, 0, -2147483648})
        Me.txtNumericBox.Name = "txtNumericBox"
        Me.txtNumericBox.Size = New System.Drawing.Size(120, 20)
        Me.txtNumericBox.TabIndex = 0
        Me.txtNumericBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTextBox
        '
        Me.txtTextBox.Location = New System.Drawing.Point(15, 45)
        Me.txtTextBox.Name = "txtTextBox"
        Me.txtTextBox.Size = New System.Drawing.Size(121, 20)
        Me.txtTextBox.TabIndex = 1
        Me.txtTextBox.Text = "0"
        Me.txtTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ctlDoubleBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.txtTextBox)
        Me.Controls.Add(Me.txtNumericBox)
        Me.Name = "ctlDoubleBox"
        Me.Size = New System.Drawing.Size(150, 70)
        CType(Me.txtNumericBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtNumericBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTextBox As System.Windows.Forms.TextBox
End Class
