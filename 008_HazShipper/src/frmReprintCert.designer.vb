<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReprintCert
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReprintCert))
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cboPrint = New CyleNix.ctlComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.lblCombo = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(24, 228)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 9
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPrint
        '
        Me.cboPrint.AutoSearch = CyleNix.clsControls.AutoSearchType.None
        Me.cboPrint.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboPrint.BackColorFixed = System.Drawing.Color.Empty
        Me.cboPrint.BackColorSel = System.Drawing.Color.Empty
        Me.cboPrint.BranchCol = 0
        Me.cboPrint.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.DefaultAlign}
        Me.cboPrint.ColDelim = Global.Microsoft.VisualBasic.ChrW(0)
        Me.cboPrint.Cols = 1
        Me.cboPrint.ColWidths = Nothing
        Me.cboPrint.DataSource = CType(resources.GetObject("cboPrint.DataSource"), Object)
        Me.cboPrint.FocusSelect = True
        Me.cboPrint.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboPrint.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboPrint.ForeColorSel = System.Drawing.Color.Empty
        Me.cboPrint.HeaderText = Nothing
        Me.cboPrint.ListBoxHeight = 0
        Me.cboPrint.ListBoxWidth = 0
        Me.cboPrint.ListIndex = -1
        Me.cboPrint.Location = New System.Drawing.Point(320, 124)
        Me.cboPrint.Margin = New System.Windows.Forms.Padding(12)
        Me.cboPrint.MaxLength = 0
        Me.cboPrint.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboPrint.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboPrint.Name = "cboPrint"
        Me.cboPrint.RowHiLite = False
        Me.cboPrint.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboPrint.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.None
        Me.cboPrint.ShowColumnHeader = True
        Me.cboPrint.Size = New System.Drawing.Size(282, 32)
        Me.cboPrint.Style = CyleNix.ctlComboBox.StyleType.List
        Me.cboPrint.TabIndex = 6
        Me.cboPrint.ToolTip = ""
        Me.cboPrint.ValueCol = 0
        '
        'ToolTip1
        '
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(384, 228)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(162, 50)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Exit"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(200, 228)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(162, 50)
        Me.cmdPrint.TabIndex = 7
        Me.cmdPrint.Text = "Print"
        '
        'lblCombo
        '
        Me.lblCombo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCombo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCombo.Location = New System.Drawing.Point(32, 132)
        Me.lblCombo.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCombo.Name = "lblCombo"
        Me.lblCombo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCombo.Size = New System.Drawing.Size(274, 26)
        Me.lblCombo.TabIndex = 11
        Me.lblCombo.Tag = "0"
        Me.lblCombo.Text = "Select Date/Flight to Print"
        Me.lblCombo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(80, 20)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(514, 50)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "Re-Print NOTOC"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmReprintCert
        '
        Me.AcceptButton = Me.cmdPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(624, 296)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cboPrint)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.lblCombo)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "frmReprintCert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Re-Print NOTOC"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cboPrint As CyleNix.ctlComboBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents lblCombo As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
End Class
