<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassword))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.fraPassword = New System.Windows.Forms.GroupBox()
        Me.ctlPassword1 = New RenvoNia.ctlPassword()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me._Label_3 = New System.Windows.Forms.Label()
        Me._Label_2 = New System.Windows.Forms.Label()
        Me._Label_0 = New System.Windows.Forms.Label()
        Me.fraPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'fraPassword
        '
        Me.fraPassword.BackColor = System.Drawing.SystemColors.Control
        Me.fraPassword.Controls.Add(Me.ctlPassword1)
        Me.fraPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPassword.Location = New System.Drawing.Point(16, 83)
        Me.fraPassword.Name = "fraPassword"
        Me.fraPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPassword.Size = New System.Drawing.Size(265, 129)
        Me.fraPassword.TabIndex = 10
        Me.fraPassword.TabStop = False
        '
        'ctlPassword1
        '
        Me.ctlPassword1.AdminMSAccessName = Nothing
        Me.ctlPassword1.AdminODBCDSNName = Nothing
        Me.ctlPassword1.AdminODBCPassword = Nothing
        Me.ctlPassword1.AdminODBCUserID = Nothing
        Me.ctlPassword1.CompanyID = ""
        Me.ctlPassword1.DefaultAdminID = ""
        Me.ctlPassword1.DefaultAdminPassword = ""
        Me.ctlPassword1.Location = New System.Drawing.Point(10, 8)
        Me.ctlPassword1.MSAccessName = Nothing
        Me.ctlPassword1.Name = "ctlPassword1"
        Me.ctlPassword1.ODBCDSN = Nothing
        Me.ctlPassword1.ODBCPassword = Nothing
        Me.ctlPassword1.ODBCUserID = Nothing
        Me.ctlPassword1.ShowCompanyID = False
        Me.ctlPassword1.ShowDSN = CType(0, RenvoNia.ctlPassword.DSNBoolean)
        Me.ctlPassword1.Size = New System.Drawing.Size(245, 116)
        Me.ctlPassword1.TabIndex = 5
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(168, 63)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(65, 17)
        Me.lblVersion.TabIndex = 12
        Me.lblVersion.Text = "xx.xx.xx"
        '
        'lblDateTime
        '
        Me.lblDateTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblDateTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTime.Location = New System.Drawing.Point(16, 219)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateTime.Size = New System.Drawing.Size(265, 13)
        Me.lblDateTime.TabIndex = 11
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_3
        '
        Me._Label_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_3.Location = New System.Drawing.Point(40, 63)
        Me._Label_3.Name = "_Label_3"
        Me._Label_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_3.Size = New System.Drawing.Size(125, 21)
        Me._Label_3.TabIndex = 9
        Me._Label_3.Text = "Windows Version"
        Me._Label_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label_2
        '
        Me._Label_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_2.Location = New System.Drawing.Point(4, 35)
        Me._Label_2.Name = "_Label_2"
        Me._Label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_2.Size = New System.Drawing.Size(285, 21)
        Me._Label_2.TabIndex = 8
        Me._Label_2.Text = "by Sample Compliance Group"
        Me._Label_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label_0
        '
        Me._Label_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_0.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_0.Location = New System.Drawing.Point(4, 7)
        Me._Label_0.Name = "_Label_0"
        Me._Label_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_0.Size = New System.Drawing.Size(285, 25)
        Me._Label_0.TabIndex = 7
        Me._Label_0.Text = "Haz-Shipper"
        Me._Label_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(292, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.fraPassword)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblDateTime)
        Me.Controls.Add(Me._Label_3)
        Me.Controls.Add(Me._Label_2)
        Me.Controls.Add(Me._Label_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Login"
        Me.fraPassword.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents fraPassword As System.Windows.Forms.GroupBox
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lblDateTime As System.Windows.Forms.Label
    Public WithEvents _Label_3 As System.Windows.Forms.Label
    Public WithEvents _Label_2 As System.Windows.Forms.Label
    Public WithEvents _Label_0 As System.Windows.Forms.Label
    Public WithEvents ctlPassword1 As RenvoNia.ctlPassword
#End Region
End Class
