<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizTemplate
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
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdTemplate As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents lkpCustomer As IxvaRio.ctlLookup
    Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
    Public WithEvents cboModeID As CyleNix.ctlComboBox
    Public WithEvents txtWayBill As CyleNix.ctlTextBox
    Public WithEvents txtUserField As CyleNix.ctlTextBox
    Public WithEvents txtTemplateName As CyleNix.ctlTextBox
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizTemplate))
        Me.cmdTemplate = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lkpCustomer = New IxvaRio.ctlLookup()
        Me._lblLabel_9 = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboModeID = New CyleNix.ctlComboBox()
        Me.txtWayBill = New CyleNix.ctlTextBox()
        Me.txtUserField = New CyleNix.ctlTextBox()
        Me.txtTemplateName = New CyleNix.ctlTextBox()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdTemplate
        '
        Me.cmdTemplate.Image = CType(resources.GetObject("cmdTemplate.Image"), System.Drawing.Image)
        Me.cmdTemplate.Location = New System.Drawing.Point(568, 186)
        Me.cmdTemplate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdTemplate.Name = "cmdTemplate"
        Me.cmdTemplate.Size = New System.Drawing.Size(50, 40)
        Me.cmdTemplate.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdTemplate, "Search for a Valid Template.")
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 522)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 26
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(184, 522)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 25
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return the the last Hazardous Materials Screen.")
        Me.cmdBack.Visible = False
        '
        'lkpCustomer
        '
        Me.lkpCustomer.AllowEdit = False
        Me.lkpCustomer.Location = New System.Drawing.Point(288, 242)
        Me.lkpCustomer.Margin = New System.Windows.Forms.Padding(0)
        Me.lkpCustomer.Name = "lkpCustomer"
        Me.lkpCustomer.SelLength = 0
        Me.lkpCustomer.SelStart = 0
        Me.lkpCustomer.SelText = ""
        Me.lkpCustomer.Size = New System.Drawing.Size(330, 32)
        Me.lkpCustomer.TabIndex = 19
        Me.lkpCustomer.TableName = Nothing
        Me.lkpCustomer.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.lkpCustomer, "Select a Customer (Required).")
        Me.lkpCustomer.ToolTip = ""
        Me.lkpCustomer.UDFLookup = False
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.AutoSize = True
        Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_9.Location = New System.Drawing.Point(144, 358)
        Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(140, 25)
        Me._lblLabel_9.TabIndex = 33
        Me._lblLabel_9.Tag = "5"
        Me._lblLabel_9.Text = "Reference ID"
        Me._lblLabel_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me._lblLabel_9, "5")
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(504, 522)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 23
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(344, 522)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cboModeID
        '
        Me.cboModeID.AutoSearch = CyleNix.clsControls.AutoSearchType.asNone
        Me.cboModeID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.BackColorSel = System.Drawing.Color.Empty
        Me.cboModeID.BranchCol = 0
        Me.cboModeID.ColAlign = CType(New Object() {CyleNix.ctlComboBox.ColAlignType.flexAlignGeneral}, Object)
        Me.cboModeID.ColDelim = ""
        Me.cboModeID.Cols = 1
        Me.cboModeID.ColWidths = Nothing
        Me.cboModeID.DataSource = resources.GetObject("cboModeID.DataSource")
        Me.cboModeID.FocusSelect = True
        Me.cboModeID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboModeID.HeaderText = Nothing
        Me.cboModeID.ListBoxHeight = CType(0, Long)
        Me.cboModeID.ListBoxWidth = CType(0, Long)
        Me.cboModeID.ListIndex = -1
        Me.cboModeID.Location = New System.Drawing.Point(288, 298)
        Me.cboModeID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboModeID.MaxLength = 0
        Me.cboModeID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboModeID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboModeID.Name = "cboModeID"
        Me.cboModeID.RowHiLite = False
        Me.cboModeID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboModeID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.flexScrollBarNone
        Me.cboModeID.ShowColumnHeader = True
        Me.cboModeID.Size = New System.Drawing.Size(330, 32)
        Me.cboModeID.Style = CyleNix.ctlComboBox.StyleType.DropdownCombo
        Me.cboModeID.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cboModeID, "Select a Transporation Mode (Required).")
        Me.cboModeID.ToolTip = ""
        Me.cboModeID.ValueCol = 0
        '
        'txtWayBill
        '
        Me.txtWayBill.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtWayBill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtWayBill.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNormal
        Me.txtWayBill.CharacterTable = ""
        Me.txtWayBill.FillChar = "_"
        Me.txtWayBill.FocusSelect = False
        Me.txtWayBill.Location = New System.Drawing.Point(288, 402)
        Me.txtWayBill.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtWayBill.Mask = ""
        Me.txtWayBill.MaskChars = Nothing
        Me.txtWayBill.MaxCharacters = 0
        Me.txtWayBill.MaxLength = 0
        Me.txtWayBill.MultiLine = False
        Me.txtWayBill.Name = "txtWayBill"
        Me.txtWayBill.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtWayBill.SelLength = 0
        Me.txtWayBill.SelStart = 0
        Me.txtWayBill.SelText = ""
        Me.txtWayBill.Size = New System.Drawing.Size(194, 32)
        Me.txtWayBill.TabIndex = 22
        Me.txtWayBill.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtWayBill.TextLength = 0
        Me.txtWayBill.TextRaw = ""
        Me.txtWayBill.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtWayBill, "Enter a Way Bill Number.")
        Me.txtWayBill.UseFillChar = False
        '
        'txtUserField
        '
        Me.txtUserField.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtUserField.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUserField.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNormal
        Me.txtUserField.CharacterTable = ""
        Me.txtUserField.FillChar = "_"
        Me.txtUserField.FocusSelect = False
        Me.txtUserField.Location = New System.Drawing.Point(288, 350)
        Me.txtUserField.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtUserField.Mask = ""
        Me.txtUserField.MaskChars = Nothing
        Me.txtUserField.MaxCharacters = 0
        Me.txtUserField.MaxLength = 0
        Me.txtUserField.MultiLine = False
        Me.txtUserField.Name = "txtUserField"
        Me.txtUserField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtUserField.SelLength = 0
        Me.txtUserField.SelStart = 0
        Me.txtUserField.SelText = ""
        Me.txtUserField.Size = New System.Drawing.Size(330, 32)
        Me.txtUserField.TabIndex = 21
        Me.txtUserField.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtUserField.TextLength = 0
        Me.txtUserField.TextRaw = ""
        Me.txtUserField.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtUserField, "Type anything you want into this field.")
        Me.txtUserField.UseFillChar = False
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTemplateName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTemplateName.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNormal
        Me.txtTemplateName.CharacterTable = ""
        Me.txtTemplateName.FillChar = "_"
        Me.txtTemplateName.FocusSelect = False
        Me.txtTemplateName.Location = New System.Drawing.Point(288, 186)
        Me.txtTemplateName.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtTemplateName.Mask = ""
        Me.txtTemplateName.MaskChars = Nothing
        Me.txtTemplateName.MaxCharacters = 0
        Me.txtTemplateName.MaxLength = 0
        Me.txtTemplateName.MultiLine = False
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTemplateName.SelLength = 0
        Me.txtTemplateName.SelStart = 0
        Me.txtTemplateName.SelText = ""
        Me.txtTemplateName.Size = New System.Drawing.Size(274, 32)
        Me.txtTemplateName.TabIndex = 17
        Me.txtTemplateName.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTemplateName.TextLength = 0
        Me.txtTemplateName.TextRaw = ""
        Me.txtTemplateName.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtTemplateName, "Select a Template and a Customer.")
        Me.txtTemplateName.UseFillChar = False
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Location = New System.Drawing.Point(2, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
        Me._fraPanel_2.TabIndex = 28
        Me._fraPanel_2.TabStop = False
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(176, 406)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(107, 25)
        Me._lblLabel_4.TabIndex = 34
        Me._lblLabel_4.Tag = "2"
        Me._lblLabel_4.Text = "Way Bill #"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(178, 250)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(106, 25)
        Me._lblLabel_1.TabIndex = 32
        Me._lblLabel_1.Tag = "2"
        Me._lblLabel_1.Text = "Customer"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(120, 306)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(166, 25)
        Me._lblLabel_3.TabIndex = 31
        Me._lblLabel_3.Tag = "3"
        Me._lblLabel_3.Text = "Transport Mode"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(8, 586)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(834, 34)
        Me.lblDetailStatus.TabIndex = 30
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.AutoSize = True
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(118, 194)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(166, 25)
        Me._lblLabel_2.TabIndex = 29
        Me._lblLabel_2.Tag = "0"
        Me._lblLabel_2.Text = "Select Template"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(0, 82)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(848, 40)
        Me.lblTitle.TabIndex = 27
        Me.lblTitle.Text = "Enter Shipment Information"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(848, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdTemplate)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.lkpCustomer)
        Me.Controls.Add(Me.cboModeID)
        Me.Controls.Add(Me.txtWayBill)
        Me.Controls.Add(Me.txtUserField)
        Me.Controls.Add(Me.txtTemplateName)
        Me.Controls.Add(Me._lblLabel_4)
        Me.Controls.Add(Me._lblLabel_9)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizTemplate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation (Templates Only)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
