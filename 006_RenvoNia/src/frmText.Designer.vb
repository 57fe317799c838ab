<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmText
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmText))
        Me.intOrder = New CyleNix.ctlDoubleBox()
        Me.cboShortcut = New CyleNix.ctlComboBox()
        Me.chkBeginGroup = New System.Windows.Forms.CheckBox()
        Me.cboRefParent = New CyleNix.ctlComboBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.txtDescript = New System.Windows.Forms.RichTextBox()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._lblShortCut_0 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'intOrder
        '
        Me.intOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.intOrder.CustomFormat = ""
        Me.intOrder.DecimalPlaces = 0
        Me.intOrder.FillColor = System.Drawing.SystemColors.Window
        Me.intOrder.FocusSelect = False
        Me.intOrder.Location = New System.Drawing.Point(246, 28)
        Me.intOrder.MaxValue = 0.0R
        Me.intOrder.MinValue = 0.0R
        Me.intOrder.MoneyFormat = False
        Me.intOrder.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.intOrder.Name = "intOrder"
        Me.intOrder.Size = New System.Drawing.Size(55, 20)
        Me.intOrder.Spin = CyleNix.clsControls.SpinType.None
        Me.intOrder.SpinChange = 1.0R
        Me.intOrder.TabIndex = 15
        Me.intOrder.TextColor = System.Drawing.SystemColors.WindowText
        Me.intOrder.ToolTip = ""
        Me.intOrder.Value = 0.0R
        '
        'cboShortcut
        '
        Me.cboShortcut.AutoSearch = CyleNix.clsControls.AutoSearchType.MatchNone
        Me.cboShortcut.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboShortcut.BackColorFixed = System.Drawing.Color.Empty
        Me.cboShortcut.BackColorSel = System.Drawing.Color.Empty
        Me.cboShortcut.BranchCol = 0
        Me.cboShortcut.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.ccBackColor}
        Me.cboShortcut.ColDelim = ""
        Me.cboShortcut.Cols = 1
        Me.cboShortcut.ColWidths = Nothing
        Me.cboShortcut.DataSource = resources.GetObject("cboShortcut.DataSource")
        Me.cboShortcut.FocusSelect = True
        Me.cboShortcut.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboShortcut.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboShortcut.ForeColorSel = System.Drawing.Color.Empty
        Me.cboShortcut.HeaderText = Nothing
        Me.cboShortcut.ListBoxHeight = 0
        Me.cboShortcut.ListBoxWidth = 0
        Me.cboShortcut.ListIndex = -1
        Me.cboShortcut.Location = New System.Drawing.Point(84, 28)
        Me.cboShortcut.MaxLength = 0
        Me.cboShortcut.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboShortcut.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboShortcut.Name = "cboShortcut"
        Me.cboShortcut.RowHiLite = False
        Me.cboShortcut.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboShortcut.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.VerticalOnly
        Me.cboShortcut.ShowColumnHeader = True
        Me.cboShortcut.Size = New System.Drawing.Size(107, 21)
        Me.cboShortcut.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboShortcut.TabIndex = 14
        Me.cboShortcut.ToolTip = ""
        Me.cboShortcut.ValueCol = 0
        '
        'chkBeginGroup
        '
        Me.chkBeginGroup.BackColor = System.Drawing.SystemColors.Control
        Me.chkBeginGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBeginGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBeginGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBeginGroup.Location = New System.Drawing.Point(314, 34)
        Me.chkBeginGroup.Name = "chkBeginGroup"
        Me.chkBeginGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBeginGroup.Size = New System.Drawing.Size(89, 18)
        Me.chkBeginGroup.TabIndex = 16
        Me.chkBeginGroup.Text = "Begin Group"
        Me.chkBeginGroup.UseVisualStyleBackColor = False
        '
        'cboRefParent
        '
        Me.cboRefParent.AutoSearch = CyleNix.clsControls.AutoSearchType.MatchNone
        Me.cboRefParent.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboRefParent.BackColorFixed = System.Drawing.Color.Empty
        Me.cboRefParent.BackColorSel = System.Drawing.Color.Empty
        Me.cboRefParent.BranchCol = 0
        Me.cboRefParent.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.ccBackColor}
        Me.cboRefParent.ColDelim = ""
        Me.cboRefParent.Cols = 1
        Me.cboRefParent.ColWidths = Nothing
        Me.cboRefParent.DataSource = resources.GetObject("cboRefParent.DataSource")
        Me.cboRefParent.FocusSelect = True
        Me.cboRefParent.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboRefParent.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboRefParent.ForeColorSel = System.Drawing.Color.Empty
        Me.cboRefParent.HeaderText = Nothing
        Me.cboRefParent.ListBoxHeight = 0
        Me.cboRefParent.ListBoxWidth = 0
        Me.cboRefParent.ListIndex = -1
        Me.cboRefParent.Location = New System.Drawing.Point(330, 4)
        Me.cboRefParent.MaxLength = 0
        Me.cboRefParent.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboRefParent.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboRefParent.Name = "cboRefParent"
        Me.cboRefParent.RowHiLite = False
        Me.cboRefParent.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboRefParent.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.VerticalOnly
        Me.cboRefParent.ShowColumnHeader = True
        Me.cboRefParent.Size = New System.Drawing.Size(73, 21)
        Me.cboRefParent.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboRefParent.TabIndex = 13
        Me.cboRefParent.ToolTip = ""
        Me.cboRefParent.ValueCol = 0
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitle.Location = New System.Drawing.Point(46, 4)
        Me.txtTitle.MaxLength = 0
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(195, 20)
        Me.txtTitle.TabIndex = 12
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(210, 236)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(101, 21)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(94, 236)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(101, 21)
        Me.cmdOK.TabIndex = 18
        Me.cmdOK.Text = "OK"
        '
        'txtDescript
        '
        Me.txtDescript.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescript.Location = New System.Drawing.Point(4, 54)
        Me.txtDescript.MaxLength = 250
        Me.txtDescript.Name = "txtDescript"
        Me.txtDescript.Size = New System.Drawing.Size(397, 173)
        Me.txtDescript.TabIndex = 17
        Me.txtDescript.Text = ""
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(196, 30)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(37, 17)
        Me._Label1_2.TabIndex = 23
        Me._Label1_2.Text = "Order:"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblShortCut_0
        '
        Me._lblShortCut_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblShortCut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShortCut_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblShortCut_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblShortCut_0.Location = New System.Drawing.Point(2, 32)
        Me._lblShortCut_0.Name = "_lblShortCut_0"
        Me._lblShortCut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShortCut_0.Size = New System.Drawing.Size(75, 17)
        Me._lblShortCut_0.TabIndex = 22
        Me._lblShortCut_0.Text = "ShortCut Key:"
        Me._lblShortCut_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(250, 6)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(75, 17)
        Me._Label1_0.TabIndex = 21
        Me._Label1_0.Text = "Ref Table #:"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(2, 8)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(37, 17)
        Me._Label1_1.TabIndex = 20
        Me._Label1_1.Text = "Title:"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmText
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(406, 263)
        Me.Controls.Add(Me.intOrder)
        Me.Controls.Add(Me.cboShortcut)
        Me.Controls.Add(Me.chkBeginGroup)
        Me.Controls.Add(Me.cboRefParent)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtDescript)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._lblShortCut_0)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me._Label1_1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmText"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Node Title/Description"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents intOrder As CyleNix.ctlDoubleBox
    Public WithEvents cboShortcut As CyleNix.ctlComboBox
    Public WithEvents chkBeginGroup As System.Windows.Forms.CheckBox
    Public WithEvents cboRefParent As CyleNix.ctlComboBox
    Public WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtDescript As System.Windows.Forms.RichTextBox
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _lblShortCut_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
#End Region
End Class
