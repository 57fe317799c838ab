<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPassword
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
        Me.txtCompanyID = New System.Windows.Forms.TextBox()
        Me.txtDSN = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblLabels_3 = New System.Windows.Forms.Label()
        Me.lblLabels_2 = New System.Windows.Forms.Label()
        Me.lblLabels_0 = New System.Windows.Forms.Label()
        Me.lblLabels_1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtCompanyID
        '
        Me.txtCompanyID.AcceptsReturn = True
        Me.txtCompanyID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyID.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCompanyID.Location = New System.Drawing.Point(90, 54)
        Me.txtCompanyID.MaxLength = 0
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyID.Size = New System.Drawing.Size(155, 20)
        Me.txtCompanyID.TabIndex = 2
        '
        'txtDSN
        '
        Me.txtDSN.AcceptsReturn = True
        Me.txtDSN.BackColor = System.Drawing.SystemColors.Window
        Me.txtDSN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDSN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDSN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDSN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDSN.Location = New System.Drawing.Point(89, 78)
        Me.txtDSN.MaxLength = 0
        Me.txtDSN.Name = "txtDSN"
        Me.txtDSN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDSN.Size = New System.Drawing.Size(155, 20)
        Me.txtDSN.TabIndex = 3
        '
        'txtUserName
        '
        Me.txtUserName.AcceptsReturn = True
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserName.Location = New System.Drawing.Point(89, 7)
        Me.txtUserName.MaxLength = 0
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserName.Size = New System.Drawing.Size(155, 20)
        Me.txtUserName.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(54, 107)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(76, 26)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(147, 107)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 26)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(89, 30)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(155, 20)
        Me.txtPassword.TabIndex = 1
        '
        'lblLabels_3
        '
        Me.lblLabels_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabels_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels_3.Location = New System.Drawing.Point(10, 60)
        Me.lblLabels_3.Name = "lblLabels_3"
        Me.lblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabels_3.Size = New System.Drawing.Size(68, 19)
        Me.lblLabels_3.TabIndex = 19
        Me.lblLabels_3.Text = "&Company ID"
        Me.lblLabels_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLabels_2
        '
        Me.lblLabels_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabels_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabels_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabels_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels_2.Location = New System.Drawing.Point(10, 82)
        Me.lblLabels_2.Name = "lblLabels_2"
        Me.lblLabels_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabels_2.Size = New System.Drawing.Size(68, 15)
        Me.lblLabels_2.TabIndex = 18
        Me.lblLabels_2.Text = "&Database:"
        Me.lblLabels_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLabels_0
        '
        Me.lblLabels_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabels_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels_0.Location = New System.Drawing.Point(10, 12)
        Me.lblLabels_0.Name = "lblLabels_0"
        Me.lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabels_0.Size = New System.Drawing.Size(68, 15)
        Me.lblLabels_0.TabIndex = 17
        Me.lblLabels_0.Text = "&User ID:"
        Me.lblLabels_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLabels_1
        '
        Me.lblLabels_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLabels_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLabels_1.Location = New System.Drawing.Point(10, 35)
        Me.lblLabels_1.Name = "lblLabels_1"
        Me.lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLabels_1.Size = New System.Drawing.Size(68, 15)
        Me.lblLabels_1.TabIndex = 16
        Me.lblLabels_1.Text = "&Password:"
        Me.lblLabels_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtCompanyID)
        Me.Controls.Add(Me.txtDSN)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblLabels_3)
        Me.Controls.Add(Me.lblLabels_2)
        Me.Controls.Add(Me.lblLabels_0)
        Me.Controls.Add(Me.lblLabels_1)
        Me.Name = "ctlPassword"
        Me.Size = New System.Drawing.Size(255, 140)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCompanyID As System.Windows.Forms.TextBox
    Friend WithEvents txtDSN As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblLabels_3 As System.Windows.Forms.Label
    Friend WithEvents lblLabels_2 As System.Windows.Forms.Label
    Friend WithEvents lblLabels_0 As System.Windows.Forms.Label
    Friend WithEvents lblLabels_1 As System.Windows.Forms.Label

End Class
