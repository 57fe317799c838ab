<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDateBox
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
        Me.cmdDropDown = New System.Windows.Forms.DateTimePicker()
        Me.txtTextBox = New CyleNix.ctlTextBox()
        Me.SuspendLayout()
        '
        'cmdDropDown
        '
        Me.cmdDropDown.Location = New System.Drawing.Point(13, 14)
        Me.cmdDropDown.Name = "cmdDropDown"
        Me.cmdDropDown.Size = New System.Drawing.Size(142, 20)
        Me.cmdDropDown.TabIndex = 0
        Me.cmdDropDown.TabStop = False
        '
        'txtTextBox
        '
        Me.txtTextBox.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTextBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTextBox.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
        Me.txtTextBox.CharacterTable = ""
        Me.txtTextBox.FillChar = "_"
        Me.txtTextBox.FocusSelect = False
        Me.txtTextBox.Location = New System.Drawing.Point(13, 14)
        Me.txtTextBox.Mask = ""
        Me.txtTextBox.MaskChars = Nothing
        Me.txtTextBox.MaxCharacters = 0
        Me.txtTextBox.MaxLength = 0
        Me.txtTextBox.MultiLine = False
        Me.txtTextBox.Name = "txtTextBox"
        Me.txtTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTextBox.SelLength = 0
        Me.txtTextBox.SelStart = 0
        Me.txtTextBox.SelText = ""
        Me.txtTextBox.Size = New System.Drawing.Size(124, 20)
        Me.txtTextBox.TabIndex = 1
        Me.txtTextBox.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTextBox.TextLength = 0
        Me.txtTextBox.TextRaw = ""
        Me.txtTextBox.ToolTip = ""
        Me.txtTextBox.UseFillChar = True
        '
        'ctlDateBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtTextBox)
        Me.Controls.Add(Me.cmdDropDown)
        Me.Name = "ctlDateBox"
        Me.Size = New System.Drawing.Size(167, 73)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDropDown As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTextBox As CyleNix.ctlTextBox

End Class
