<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttributes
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSLabel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtToolTip = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dblTabIndex = New System.Windows.Forms.NumericUpDown()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblLabelWidth = New System.Windows.Forms.Label()
        Me.dblLabelWidth = New System.Windows.Forms.NumericUpDown()
        Me.dblLeftScroll = New System.Windows.Forms.HScrollBar()
        Me.dblLeft = New CyleNix.ctlTextBox()
        Me.dblWidthScroll = New System.Windows.Forms.HScrollBar()
        Me.dblWidth = New CyleNix.ctlTextBox()
        Me.dblTop = New CyleNix.ctlTextBox()
        Me.dblTopScroll = New System.Windows.Forms.VScrollBar()
        Me.dblHeightScroll = New System.Windows.Forms.VScrollBar()
        Me.dblHeight = New CyleNix.ctlTextBox()
        CType(Me.dblTabIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dblLabelWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Top"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Left"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(133, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Width"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(130, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Height"
        '
        'txtSLabel
        '
        Me.txtSLabel.Location = New System.Drawing.Point(61, 64)
        Me.txtSLabel.Name = "txtSLabel"
        Me.txtSLabel.Size = New System.Drawing.Size(217, 20)
        Me.txtSLabel.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Label"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Tool Tip"
        '
        'txtToolTip
        '
        Me.txtToolTip.Location = New System.Drawing.Point(61, 90)
        Me.txtToolTip.Name = "txtToolTip"
        Me.txtToolTip.Size = New System.Drawing.Size(217, 20)
        Me.txtToolTip.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Tab Index"
        '
        'dblTabIndex
        '
        Me.dblTabIndex.Location = New System.Drawing.Point(61, 116)
        Me.dblTabIndex.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.dblTabIndex.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.dblTabIndex.Name = "dblTabIndex"
        Me.dblTabIndex.Size = New System.Drawing.Size(59, 20)
        Me.dblTabIndex.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(61, 159)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(142, 159)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblLabelWidth
        '
        Me.lblLabelWidth.AutoSize = True
        Me.lblLabelWidth.Location = New System.Drawing.Point(123, 118)
        Me.lblLabelWidth.Name = "lblLabelWidth"
        Me.lblLabelWidth.Size = New System.Drawing.Size(90, 13)
        Me.lblLabelWidth.TabIndex = 15
        Me.lblLabelWidth.Text = "Web Label Width"
        '
        'dblLabelWidth
        '
        Me.dblLabelWidth.Location = New System.Drawing.Point(219, 116)
        Me.dblLabelWidth.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.dblLabelWidth.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.dblLabelWidth.Name = "dblLabelWidth"
        Me.dblLabelWidth.Size = New System.Drawing.Size(59, 20)
        Me.dblLabelWidth.TabIndex = 7
        '
        'dblLeftScroll
        '
        Me.dblLeftScroll.Location = New System.Drawing.Point(105, 38)
        Me.dblLeftScroll.Maximum = 999999
        Me.dblLeftScroll.Minimum = -999999
        Me.dblLeftScroll.Name = "dblLeftScroll"
        Me.dblLeftScroll.Size = New System.Drawing.Size(24, 20)
        Me.dblLeftScroll.TabIndex = 16
        '
        'dblLeft
        '
        Me.dblLeft.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.dblLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblLeft.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.VALROTIA_NormalCase
        Me.dblLeft.CharacterTable = ""
        Me.dblLeft.FillChar = "_"
        Me.dblLeft.FocusSelect = False
        Me.dblLeft.Location = New System.Drawing.Point(59, 38)
        Me.dblLeft.Mask = ""
        Me.dblLeft.MaskChars = Nothing
        Me.dblLeft.MaxCharacters = 0
        Me.dblLeft.MaxLength = 0
        Me.dblLeft.MultiLine = False
        Me.dblLeft.Name = "dblLeft"
        Me.dblLeft.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.dblLeft.SelLength = 0
        Me.dblLeft.SelStart = 0
        Me.dblLeft.SelText = ""
        Me.dblLeft.Size = New System.Drawing.Size(43, 20)
        Me.dblLeft.TabIndex = 17
        Me.dblLeft.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblLeft.TextLength = 0
        Me.dblLeft.TextRaw = ""
        Me.dblLeft.ToolTip = ""
        Me.dblLeft.UseFillChar = False
        '
        'dblWidthScroll
        '
        Me.dblWidthScroll.Location = New System.Drawing.Point(220, 12)
        Me.dblWidthScroll.Maximum = 999999
        Me.dblWidthScroll.Minimum = -999999
        Me.dblWidthScroll.Name = "dblWidthScroll"
        Me.dblWidthScroll.Size = New System.Drawing.Size(24, 20)
        Me.dblWidthScroll.TabIndex = 18
        '
        'dblWidth
        '
        Me.dblWidth.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.dblWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblWidth.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.VALROTIA_NormalCase
        Me.dblWidth.CharacterTable = ""
        Me.dblWidth.FillChar = "_"
        Me.dblWidth.FocusSelect = False
        Me.dblWidth.Location = New System.Drawing.Point(174, 12)
        Me.dblWidth.Mask = ""
        Me.dblWidth.MaskChars = Nothing
        Me.dblWidth.MaxCharacters = 0
        Me.dblWidth.MaxLength = 0
        Me.dblWidth.MultiLine = False
        Me.dblWidth.Name = "dblWidth"
        Me.dblWidth.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.dblWidth.SelLength = 0
        Me.dblWidth.SelStart = 0
        Me.dblWidth.SelText = ""
        Me.dblWidth.Size = New System.Drawing.Size(43, 20)
        Me.dblWidth.TabIndex = 19
        Me.dblWidth.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblWidth.TextLength = 0
        Me.dblWidth.TextRaw = ""
        Me.dblWidth.ToolTip = ""
        Me.dblWidth.UseFillChar = False
        '
        'dblTop
        '
        Me.dblTop.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.dblTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblTop.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.VALROTIA_NormalCase
        Me.dblTop.CharacterTable = ""
        Me.dblTop.FillChar = "_"
        Me.dblTop.FocusSelect = False
        Me.dblTop.Location = New System.Drawing.Point(59, 12)
        Me.dblTop.Mask = ""
        Me.dblTop.MaskChars = Nothing
        Me.dblTop.MaxCharacters = 0
        Me.dblTop.MaxLength = 0
        Me.dblTop.MultiLine = False
        Me.dblTop.Name = "dblTop"
        Me.dblTop.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.dblTop.SelLength = 0
        Me.dblTop.SelStart = 0
        Me.dblTop.SelText = ""
        Me.dblTop.Size = New System.Drawing.Size(43, 20)
        Me.dblTop.TabIndex = 20
        Me.dblTop.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblTop.TextLength = 0
        Me.dblTop.TextRaw = ""
        Me.dblTop.ToolTip = ""
        Me.dblTop.UseFillChar = False
        '
        'dblTopScroll
        '
        Me.dblTopScroll.Location = New System.Drawing.Point(103, 12)
        Me.dblTopScroll.Maximum = 99999
        Me.dblTopScroll.Minimum = -999999
        Me.dblTopScroll.Name = "dblTopScroll"
        Me.dblTopScroll.Size = New System.Drawing.Size(17, 20)
        Me.dblTopScroll.TabIndex = 21
        '
        'dblHeightScroll
        '
        Me.dblHeightScroll.Location = New System.Drawing.Point(219, 38)
        Me.dblHeightScroll.Maximum = 999999
        Me.dblHeightScroll.Minimum = -99999
        Me.dblHeightScroll.Name = "dblHeightScroll"
        Me.dblHeightScroll.Size = New System.Drawing.Size(17, 20)
        Me.dblHeightScroll.TabIndex = 22
        '
        'dblHeight
        '
        Me.dblHeight.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.dblHeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblHeight.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.VALROTIA_NormalCase
        Me.dblHeight.CharacterTable = ""
        Me.dblHeight.FillChar = "_"
        Me.dblHeight.FocusSelect = False
        Me.dblHeight.Location = New System.Drawing.Point(174, 38)
        Me.dblHeight.Mask = ""
        Me.dblHeight.MaskChars = Nothing
        Me.dblHeight.MaxCharacters = 0
        Me.dblHeight.MaxLength = 0
        Me.dblHeight.MultiLine = False
        Me.dblHeight.Name = "dblHeight"
        Me.dblHeight.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.dblHeight.SelLength = 0
        Me.dblHeight.SelStart = 0
        Me.dblHeight.SelText = ""
        Me.dblHeight.Size = New System.Drawing.Size(43, 20)
        Me.dblHeight.TabIndex = 23
        Me.dblHeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblHeight.TextLength = 0
        Me.dblHeight.TextRaw = ""
        Me.dblHeight.ToolTip = ""
        Me.dblHeight.UseFillChar = False
        '
        'frmAttributes
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(287, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.dblHeight)
        Me.Controls.Add(Me.dblHeightScroll)
        Me.Controls.Add(Me.dblTopScroll)
        Me.Controls.Add(Me.dblTop)
        Me.Controls.Add(Me.dblWidth)
        Me.Controls.Add(Me.dblWidthScroll)
        Me.Controls.Add(Me.dblLeft)
        Me.Controls.Add(Me.dblLeftScroll)
        Me.Controls.Add(Me.lblLabelWidth)
        Me.Controls.Add(Me.dblLabelWidth)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dblTabIndex)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtToolTip)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSLabel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAttributes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attributes"
        CType(Me.dblTabIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dblLabelWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtToolTip As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dblTabIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblLabelWidth As System.Windows.Forms.Label
    Friend WithEvents dblLabelWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents dblLeftScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents dblLeft As CyleNix.ctlTextBox
    Friend WithEvents dblWidthScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents dblWidth As CyleNix.ctlTextBox
    Friend WithEvents dblTop As CyleNix.ctlTextBox
    Friend WithEvents dblTopScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents dblHeightScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents dblHeight As CyleNix.ctlTextBox
End Class
