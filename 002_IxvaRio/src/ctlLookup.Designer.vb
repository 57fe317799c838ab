<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLookup
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLookup))
        Me.cmdTree = New System.Windows.Forms.Button()
        Me.cboField = New CyleNix.ctlComboBox()
        Me.dblField = New CyleNix.ctlDoubleBox()
        Me.txtField = New CyleNix.ctlTextBox()
        Me.cmdElipse = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdTree
        '
        Me.cmdTree.Image = CType(resources.GetObject("cmdTree.Image"), System.Drawing.Image)
        Me.cmdTree.Location = New System.Drawing.Point(136, 19)
        Me.cmdTree.Name = "cmdTree"
        Me.cmdTree.Size = New System.Drawing.Size(23, 21)
        Me.cmdTree.TabIndex = 1
        Me.cmdTree.UseVisualStyleBackColor = True
        '
        'cboField
        '
        Me.cboField.AutoSearch = CyleNix.clsControls.AutoSearchType.Nothing
        Me.cboField.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboField.BackColorFixed = System.Drawing.Color.Empty
        Me.cboField.BackColorSel = System.Drawing.Color.Empty
        Me.cboField.BranchCol = 0
        Me.cboField.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.General}
        Me.cboField.ColDelim = ""
        Me.cboField.Cols = 1
        Me.cboField.ColWidths = Nothing
        Me.cboField.DataSource = CType(resources.GetObject("cboField.DataSource"), Object)
        Me.cboField.FocusSelect = True
        Me.cboField.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboField.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboField.ForeColorSel = System.Drawing.Color.Empty
        Me.cboField.HeaderText = Nothing
        Me.cboField.ListBoxHeight = 0
        Me.cboField.ListBoxWidth = 0
        Me.cboField.ListIndex = -1
        Me.cboField.Location = New System.Drawing.Point(34, 35)
        Me.cboField.MaxLength = 0
        Me.cboField.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboField.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboField.Name = "cboField"
        Me.cboField.RowHiLite = False
        Me.cboField.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboField.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.Nothing
        Me.cboField.ShowColumnHeader = True
        Me.cboField.Size = New System.Drawing.Size(74, 23)
        Me.cboField.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboField.TabIndex = 2
        Me.cboField.ToolTip = ""
        Me.cboField.ValueCol = 0
        '
        'dblField
        '
        Me.dblField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblField.CustomFormat = ""
        Me.dblField.DecimalPlaces = 0
        Me.dblField.FillColor = System.Drawing.SystemColors.Window
        Me.dblField.FocusSelect = False
        Me.dblField.Location = New System.Drawing.Point(3, 3)
        Me.dblField.MaxValue = 0.0R
        Me.dblField.MinValue = 0.0R
        Me.dblField.MoneyFormat = False
        Me.dblField.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblField.Name = "dblField"
        Me.dblField.Size = New System.Drawing.Size(139, 26)
        Me.dblField.Spin = CyleNix.clsControls.SpinType.Nothing
        Me.dblField.SpinChange = 1.0R
        Me.dblField.TabIndex = 3
        Me.dblField.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblField.ToolTip = ""
        Me.dblField.Value = 0.0R
        '
        'txtField
        '
        Me.txtField.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtField.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.Nothing
        Me.txtField.CharacterTable = ""
        Me.txtField.FillChar = "_"
        Me.txtField.FocusSelect = False
        Me.txtField.Location = New System.Drawing.Point(3, 63)
        Me.txtField.Mask = ""
        Me.txtField.MaskChars = Nothing
        Me.txtField.MaxCharacters = 0
        Me.txtField.MaxLength = 0
        Me.txtField.MultiLine = False
        Me.txtField.Name = "txtField"
        Me.txtField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtField.SelLength = 0
        Me.txtField.SelStart = 0
        Me.txtField.SelText = ""
        Me.txtField.Size = New System.Drawing.Size(130, 26)
        Me.txtField.TabIndex = 4
        Me.txtField.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtField.TextLength = 0
        Me.txtField.TextRaw = ""
        Me.txtField.ToolTip = ""
        Me.txtField.UseFillChar = False
        '
        'cmdElipse
        '
        Me.cmdElipse.Image = CType(resources.GetObject("cmdElipse.Image"), System.Drawing.Image)
        Me.cmdElipse.Location = New System.Drawing.Point(111, 35)
        Me.cmdElipse.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdElipse.Name = "cmdElipse"
        Me.cmdElipse.Size = New System.Drawing.Size(18, 20)
        Me.cmdElipse.TabIndex = 5
        Me.cmdElipse.UseVisualStyleBackColor = True
        '
        'ctlLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdElipse)
        Me.Controls.Add(Me.txtField)
        Me.Controls.Add(Me.dblField)
        Me.Controls.Add(Me.cboField)
        Me.Controls.Add(Me.cmdTree)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ctlLookup"
        Me.Size = New System.Drawing.Size(159, 92)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTree As System.Windows.Forms.Button
    Friend WithEvents cboField As CyleNix.ctlComboBox
    Friend WithEvents dblField As CyleNix.ctlDoubleBox
    Friend WithEvents txtField As CyleNix.ctlTextBox
    Friend WithEvents cmdElipse As System.Windows.Forms.Button

End Class
