Imports CyleNix.clsControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplaceMerge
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
        Me.cmdDoIt = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblOriginalValue = New System.Windows.Forms.Label()
        Me.lblNewValue = New System.Windows.Forms.Label()
        Me.txtOrigValue = New CyleNix.ctlTextBox()
        Me.txtNewValue = New CyleNix.ctlTextBox()
        Me.dblOrigValue = New CyleNix.ctlDoubleBox()
        Me.dblNewValue = New CyleNix.ctlDoubleBox()
        Me.dteOrigValue = New CyleNix.ctlDateBox()
        Me.dteNewValue = New CyleNix.ctlDateBox()
        Me.SuspendLayout()
        '
        'cmdDoIt
        '
        Me.cmdDoIt.Location = New System.Drawing.Point(77, 74)
        Me.cmdDoIt.Name = "cmdDoIt"
        Me.cmdDoIt.Size = New System.Drawing.Size(75, 23)
        Me.cmdDoIt.TabIndex = 2
        Me.cmdDoIt.Text = "Replace"
        Me.cmdDoIt.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(158, 74)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblOriginalValue
        '
        Me.lblOriginalValue.Location = New System.Drawing.Point(5, 15)
        Me.lblOriginalValue.Name = "lblOriginalValue"
        Me.lblOriginalValue.Size = New System.Drawing.Size(88, 13)
        Me.lblOriginalValue.TabIndex = 2
        Me.lblOriginalValue.Text = "Original Value"
        Me.lblOriginalValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNewValue
        '
        Me.lblNewValue.Location = New System.Drawing.Point(8, 38)
        Me.lblNewValue.Name = "lblNewValue"
        Me.lblNewValue.Size = New System.Drawing.Size(85, 13)
        Me.lblNewValue.TabIndex = 3
        Me.lblNewValue.Text = "New Value"
        Me.lblNewValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrigValue
        '
        Me.txtOrigValue.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtOrigValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOrigValue.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtOrigValue.CharacterTable = ""
        Me.txtOrigValue.Enabled = False
        Me.txtOrigValue.FillChar = "_"
        Me.txtOrigValue.FocusSelect = False
        Me.txtOrigValue.Location = New System.Drawing.Point(99, 15)
        Me.txtOrigValue.Mask = ""
        Me.txtOrigValue.MaskChars = Nothing
        Me.txtOrigValue.MaxCharacters = 0
        Me.txtOrigValue.MaxLength = 0
        Me.txtOrigValue.MultiLine = False
        Me.txtOrigValue.Name = "txtOrigValue"
        Me.txtOrigValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtOrigValue.SelLength = 0
        Me.txtOrigValue.SelStart = 0
        Me.txtOrigValue.SelText = ""
        Me.txtOrigValue.Size = New System.Drawing.Size(186, 20)
        Me.txtOrigValue.TabIndex = 5
        Me.txtOrigValue.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtOrigValue.TextLength = 0
        Me.txtOrigValue.TextRaw = ""
        Me.txtOrigValue.ToolTip = ""
        Me.txtOrigValue.UseFillChar = False
        Me.txtOrigValue.Visible = False
        '
        'txtNewValue
        '
        Me.txtNewValue.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNewValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNewValue.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Normal
        Me.txtNewValue.CharacterTable = ""
        Me.txtNewValue.FillChar = "_"
        Me.txtNewValue.FocusSelect = False
        Me.txtNewValue.Location = New System.Drawing.Point(99, 38)
        Me.txtNewValue.Mask = ""
        Me.txtNewValue.MaskChars = Nothing
        Me.txtNewValue.MaxCharacters = 0
        Me.txtNewValue.MaxLength = 0
        Me.txtNewValue.MultiLine = False
        Me.txtNewValue.Name = "txtNewValue"
        Me.txtNewValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtNewValue.SelLength = 0
        Me.txtNewValue.SelStart = 0
        Me.txtNewValue.SelText = ""
        Me.txtNewValue.Size = New System.Drawing.Size(186, 20)
        Me.txtNewValue.TabIndex = 1
        Me.txtNewValue.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNewValue.TextLength = 0
        Me.txtNewValue.TextRaw = ""
        Me.txtNewValue.ToolTip = ""
        Me.txtNewValue.UseFillChar = False
        Me.txtNewValue.Visible = False
        '
        'dblOrigValue
        '
        Me.dblOrigValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblOrigValue.CustomFormat = ""
        Me.dblOrigValue.DecimalPlaces = 0
        Me.dblOrigValue.Enabled = False
        Me.dblOrigValue.FillColor = System.Drawing.SystemColors.Window
        Me.dblOrigValue.FocusSelect = False
        Me.dblOrigValue.Location = New System.Drawing.Point(99, 12)
        Me.dblOrigValue.MaxValue = 0R
        Me.dblOrigValue.MinValue = 0R
        Me.dblOrigValue.MoneyFormat = False
        Me.dblOrigValue.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblOrigValue.Name = "dblOrigValue"
        Me.dblOrigValue.SelText = ""
        Me.dblOrigValue.Size = New System.Drawing.Size(122, 20)
        Me.dblOrigValue.Spin = CyleNix.clsControls.SpinType.Incremental
        Me.dblOrigValue.SpinChange = 1.0R
        Me.dblOrigValue.TabIndex = 6
        Me.dblOrigValue.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblOrigValue.ToolTip = ""
        Me.dblOrigValue.Value = 0R
        Me.dblOrigValue.Visible = False
        '
        'dblNewValue
        '
        Me.dblNewValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblNewValue.CustomFormat = ""
        Me.dblNewValue.DecimalPlaces = 0
        Me.dblNewValue.FillColor = System.Drawing.SystemColors.Window
        Me.dblNewValue.FocusSelect = False
        Me.dblNewValue.Location = New System.Drawing.Point(99, 38)
        Me.dblNewValue.MaxValue = 0R
        Me.dblNewValue.MinValue = 0R
        Me.dblNewValue.MoneyFormat = False
        Me.dblNewValue.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblNewValue.Name = "dblNewValue"
        Me.dblNewValue.SelText = ""
        Me.dblNewValue.Size = New System.Drawing.Size(122, 20)
        Me.dblNewValue.Spin = CyleNix.clsControls.SpinType.Incremental
        Me.dblNewValue.SpinChange = 1.0R
        Me.dblNewValue.TabIndex = 7
        Me.dblNewValue.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblNewValue.ToolTip = ""
        Me.dblNewValue.Value = 0R
        Me.dblNewValue.Visible = False
        '
        'dteOrigValue
        '
        Me.dteOrigValue.Enabled = False
        Me.dteOrigValue.HourFormat = CyleNix.ctlDateBox.HourFormatType.TwentyFour
        Me.dteOrigValue.Location = New System.Drawing.Point(99, 12)
        Me.dteOrigValue.MinuteChange = 0
        Me.dteOrigValue.MouseIcon = System.Windows.Forms.Cursors.IBeam
        Me.dteOrigValue.Name = "dteOrigValue"
        Me.dteOrigValue.SelLength = 0
        Me.dteOrigValue.SelStart = 0
        Me.dteOrigValue.SelText = ""
        Me.dteOrigValue.ShowCentury = True
        Me.dteOrigValue.ShowDateDrop = True
        Me.dteOrigValue.ShowSpinner = True
        Me.dteOrigValue.ShowTime = False
        Me.dteOrigValue.Size = New System.Drawing.Size(122, 20)
        Me.dteOrigValue.TabIndex = 4
        Me.dteOrigValue.ToolTip = ""
        Me.dteOrigValue.UseAMPM = False
        Me.dteOrigValue.Value = New Date(CType(0, Long))
        Me.dteOrigValue.Visible = False
        '
        'dteNewValue
        '
        Me.dteNewValue.HourFormat = CyleNix.ctlDateBox.HourFormatType.TwentyFour
        Me.dteNewValue.Location = New System.Drawing.Point(99, 38)
        Me.dteNewValue.MinuteChange = 0
        Me.dteNewValue.MouseIcon = System.Windows.Forms.Cursors.IBeam
        Me.dteNewValue.Name = "dteNewValue"
        Me.dteNewValue.SelLength = 0
        Me.dteNewValue.SelStart = 0
        Me.dteNewValue.SelText = ""
        Me.dteNewValue.ShowCentury = True
        Me.dteNewValue.ShowDateDrop = True
        Me.dteNewValue.ShowSpinner = True
        Me.dteNewValue.ShowTime = False
        Me.dteNewValue.Size = New System.Drawing.Size(122, 20)
        Me.dteNewValue.TabIndex = 0
        Me.dteNewValue.ToolTip = ""
        Me.dteNewValue.UseAMPM = False
        Me.dteNewValue.Value = New Date(CType(0, Long))
        Me.dteNewValue.Visible = False
        '
        'frmReplaceMerge
        '
        Me.AcceptButton = Me.cmdDoIt
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(300, 112)
        Me.Controls.Add(Me.dteNewValue)
        Me.Controls.Add(Me.dteOrigValue)
        Me.Controls.Add(Me.dblNewValue)
        Me.Controls.Add(Me.dblOrigValue)
        Me.Controls.Add(Me.txtNewValue)
        Me.Controls.Add(Me.txtOrigValue)
        Me.Controls.Add(Me.lblNewValue)
        Me.Controls.Add(Me.lblOriginalValue)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDoIt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmReplaceMerge"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Replace Primary Field"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDoIt As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblOriginalValue As System.Windows.Forms.Label
    Friend WithEvents lblNewValue As System.Windows.Forms.Label
    Friend WithEvents txtOrigValue As CyleNix.ctlTextBox
    Friend WithEvents txtNewValue As CyleNix.ctlTextBox
    Friend WithEvents dblOrigValue As CyleNix.ctlDoubleBox
    Friend WithEvents dblNewValue As CyleNix.ctlDoubleBox
    Friend WithEvents dteOrigValue As CyleNix.ctlDateBox
    Friend WithEvents dteNewValue As CyleNix.ctlDateBox
End Class
