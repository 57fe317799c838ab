<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizTalvedex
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizTalvedex))
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.flxTemplates = New System.Windows.Forms.DataGridView()
        Me.cmdUNNum = New System.Windows.Forms.Button()
        Me.txtTemplateSearch = New CyleNix.ctlTextBox()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me.txtExplosiveID = New CyleNix.ctlTextBox()
        Me.txtQty = New CyleNix.ctlDoubleBox()
        Me.cboUnitsAbbr = New CyleNix.ctlComboBox()
        Me.lkpCustomer = New IxvaRio.ctlLookup()
        Me.cboModeID = New CyleNix.ctlComboBox()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me.lblExplosiveID = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Picture1.SuspendLayout()
        CType(Me.flxTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Controls.Add(Me.flxTemplates)
        Me.Picture1.Controls.Add(Me.cmdUNNum)
        Me.Picture1.Controls.Add(Me.txtTemplateSearch)
        Me.Picture1.Controls.Add(Me._lblLabel_2)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(8, 146)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(830, 326)
        Me.Picture1.TabIndex = 35
        Me.Picture1.TabStop = True
        '
        'flxTemplates
        '
        Me.flxTemplates.AllowUserToAddRows = False
        Me.flxTemplates.AllowUserToDeleteRows = False
        Me.flxTemplates.AllowUserToResizeColumns = False
        Me.flxTemplates.AllowUserToResizeRows = False
        Me.flxTemplates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxTemplates.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxTemplates.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxTemplates.Location = New System.Drawing.Point(10, 102)
        Me.flxTemplates.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.flxTemplates.MultiSelect = False
        Me.flxTemplates.Name = "flxTemplates"
        Me.flxTemplates.RowHeadersWidth = 10
        Me.flxTemplates.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxTemplates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxTemplates.ShowEditingIcon = False
        Me.flxTemplates.Size = New System.Drawing.Size(806, 210)
        Me.flxTemplates.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.flxTemplates, "Select (highlight) a Template.")
        '
        'cmdUNNum
        '
        Me.cmdUNNum.Location = New System.Drawing.Point(704, 48)
        Me.cmdUNNum.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdUNNum.Name = "cmdUNNum"
        Me.cmdUNNum.Size = New System.Drawing.Size(50, 40)
        Me.cmdUNNum.TabIndex = 1
        Me.cmdUNNum.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmdUNNum, "Search for a Valid Template.")
        '
        'txtTemplateSearch
        '
        Me.txtTemplateSearch.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTemplateSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTemplateSearch.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.LOWERCASE_LATCH
        Me.txtTemplateSearch.CharacterTable = ""
        Me.txtTemplateSearch.FillChar = "_"
        Me.txtTemplateSearch.FocusSelect = False
        Me.txtTemplateSearch.Location = New System.Drawing.Point(72, 48)
        Me.txtTemplateSearch.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtTemplateSearch.Mask = ""
        Me.txtTemplateSearch.MaskChars = Nothing
        Me.txtTemplateSearch.MaxCharacters = 0
        Me.txtTemplateSearch.MaxLength = 0
        Me.txtTemplateSearch.MultiLine = False
        Me.txtTemplateSearch.Name = "txtTemplateSearch"
        Me.txtTemplateSearch.PasswordChar = "" & Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTemplateSearch.SelLength = 0
        Me.txtTemplateSearch.SelStart = 0
        Me.txtTemplateSearch.SelText = ""
        Me.txtTemplateSearch.Size = New System.Drawing.Size(626, 32)
        Me.txtTemplateSearch.TabIndex = 0
        Me.txtTemplateSearch.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtTemplateSearch.TextLength = 0
        Me.txtTemplateSearch.TextRaw = ""
        Me.txtTemplateSearch.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtTemplateSearch, "Enter a Valid Template Name, UN Number or Material Name.")
        Me.txtTemplateSearch.UseFillChar = False
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(810, 26)
        Me._lblLabel_2.TabIndex = 19
        Me._lblLabel_2.Tag = "6"
        Me._lblLabel_2.Text = "Select Template by Template Name, UN#, or Material Name"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 690)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 28
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(184, 690)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 25
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return the the last Hazardous Materials Screen.")
        Me.cmdBack.Visible = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(504, 690)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 27
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(344, 690)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
        Me._fraPanel_2.TabIndex = 36
        Me._fraPanel_2.TabStop = False
        '
        'txtExplosiveID
        '
        Me.txtExplosiveID.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtExplosiveID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtExplosiveID.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.LOWERCASE_LATCH
        Me.txtExplosiveID.CharacterTable = ""
        Me.txtExplosiveID.FillChar = "_"
        Me.txtExplosiveID.FocusSelect = False
        Me.txtExplosiveID.Location = New System.Drawing.Point(288, 634)
        Me.txtExplosiveID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtExplosiveID.Mask = ""
        Me.txtExplosiveID.MaskChars = Nothing
        Me.txtExplosiveID.MaxCharacters = 0
        Me.txtExplosiveID.MaxLength = 0
        Me.txtExplosiveID.MultiLine = False
        Me.txtExplosiveID.Name = "txtExplosiveID"
        Me.txtExplosiveID.PasswordChar = "" & Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtExplosiveID.SelLength = 0
        Me.txtExplosiveID.SelStart = 0
        Me.txtExplosiveID.SelText = ""
        Me.txtExplosiveID.Size = New System.Drawing.Size(498, 32)
        Me.txtExplosiveID.TabIndex = 24
        Me.txtExplosiveID.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtExplosiveID.TextLength = 0
        Me.txtExplosiveID.TextRaw = ""
        Me.txtExplosiveID.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtExplosiveID, "This Material Requires an Exposive ID.")
        Me.txtExplosiveID.UseFillChar = False
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtQty.CustomFormat = ""
        Me.txtQty.DecimalPlaces = 0
        Me.txtQty.FillColor = System.Drawing.SystemColors.Window
        Me.txtQty.FocusSelect = False
        Me.txtQty.Location = New System.Drawing.Point(288, 586)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtQty.MaxValue = 0.0R
        Me.txtQty.MinValue = 0.0R
        Me.txtQty.MoneyFormat = False
        Me.txtQty.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtQty.Name = "txtQty"
        Me.txtQty.SelText = ""
        Me.txtQty.Size = New System.Drawing.Size(114, 32)
        Me.txtQty.Spin = CyleNix.clsControls.SpinType.SPIN_DOWN
        Me.txtQty.SpinChange = 1.0R
        Me.txtQty.TabIndex = 22
        Me.txtQty.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtQty.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtQty, "Enter the amount in each Inner Receptacle.  Enter ""0"" for a container containing r" & _
        "esidue only.")
        Me.txtQty.Value = 0.0R
        '
        'cboUnitsAbbr
        '
        Me.cboUnitsAbbr.AutoSearch = CyleNix.clsControls.AutoSearchType.NONE
        Me.cboUnitsAbbr.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BackColorFixed = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BackColorSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.BranchCol = 0
        Me.cboUnitsAbbr.ColAlign = New Object() {CType(9, CyleNix.ctlComboBox.ColAlignType)}
        Me.cboUnitsAbbr.ColDelim = ""
        Me.cboUnitsAbbr.Cols = 1
        Me.cboUnitsAbbr.ColWidths = Nothing
        Me.cboUnitsAbbr.DataSource = CType(resources.GetObject("cboUnitsAbbr.DataSource"), Object)
        Me.cboUnitsAbbr.FocusSelect = True
        Me.cboUnitsAbbr.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ForeColorSel = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.HeaderText = Nothing
        Me.cboUnitsAbbr.ListBoxHeight = CType(0, Long)
        Me.cboUnitsAbbr.ListBoxWidth = CType(0, Long)
        Me.cboUnitsAbbr.ListIndex = -1
        Me.cboUnitsAbbr.Location = New System.Drawing.Point(408, 586)
        Me.cboUnitsAbbr.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboUnitsAbbr.MaxLength = 0
        Me.cboUnitsAbbr.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboUnitsAbbr.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboUnitsAbbr.Name = "cboUnitsAbbr"
        Me.cboUnitsAbbr.RowHiLite = False
        Me.cboUnitsAbbr.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboUnitsAbbr.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.SB_NONE
        Me.cboUnitsAbbr.ShowColumnHeader = True
        Me.cboUnitsAbbr.Size = New System.Drawing.Size(146, 32)
        Me.cboUnitsAbbr.Style = CyleNix.ctlComboBox.StyleType.NORMAL
        Me.cboUnitsAbbr.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.cboUnitsAbbr, "Select the Units to be Shipped.")
        Me.cboUnitsAbbr.ToolTip = ""
        Me.cboUnitsAbbr.ValueCol = 0
        '
        'lkpCustomer
        '
        Me.lkpCustomer.AllowEdit = False
        Me.lkpCustomer.Location = New System.Drawing.Point(288, 490)
        Me.lkpCustomer.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.lkpCustomer.Name = "lkpCustomer"
        Me.lkpCustomer.SelLength = 0
        Me.lkpCustomer.SelStart = 0
        Me.lkpCustomer.SelText = ""
        Me.lkpCustomer.Size = New System.Drawing.Size(330, 32)
        Me.lkpCustomer.TabIndex = 20
        Me.lkpCustomer.TableName = Nothing
        Me.ToolTip1.SetToolTip(Me.lkpCustomer, "Select a Customer (Required).")
        Me.lkpCustomer.ToolTip = ""
        Me.lkpCustomer.UDFLookup = False
        '
        'cboModeID
        '
        Me.cboModeID.AutoSearch = CyleNix.clsControls.AutoSearchType.NONE
        Me.cboModeID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.BackColorSel = System.Drawing.Color.Empty
        Me.cboModeID.BranchCol = 0
        Me.cboModeID.ColAlign = New Object() {CType(9, CyleNix.ctlComboBox.ColAlignType)}
        Me.cboModeID.ColDelim = ""
        Me.cboModeID.Cols = 1
        Me.cboModeID.ColWidths = Nothing
        Me.cboModeID.DataSource = CType(resources.GetObject("cboModeID.DataSource"), Object)
        Me.cboModeID.FocusSelect = True
        Me.cboModeID.ForeColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.ForeColorSel = System.Drawing.Color.Empty
        Me.cboModeID.HeaderText = Nothing
        Me.cboModeID.ListBoxHeight = CType(0, Long)
        Me.cboModeID.ListBoxWidth = CType(0, Long)
        Me.cboModeID.ListIndex = -1
        Me.cboModeID.Location = New System.Drawing.Point(288, 538)
        Me.cboModeID.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.cboModeID.MaxLength = 0
        Me.cboModeID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboModeID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboModeID.Name = "cboModeID"
        Me.cboModeID.RowHiLite = False
        Me.cboModeID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboModeID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.SB_NONE
        Me.cboModeID.ShowColumnHeader = True
        Me.cboModeID.Size = New System.Drawing.Size(330, 32)
        Me.cboModeID.Style = CyleNix.ctlComboBox.StyleType.NORMAL
        Me.cboModeID.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cboModeID, "Select a Transporation Mode (Required).")
        Me.cboModeID.ToolTip = ""
        Me.cboModeID.ValueCol = 0
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(186, 498)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(106, 25)
        Me._lblLabel_1.TabIndex = 34
        Me._lblLabel_1.Tag = "4"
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
        Me._lblLabel_3.Location = New System.Drawing.Point(128, 546)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(166, 25)
        Me._lblLabel_3.TabIndex = 33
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
        Me.lblDetailStatus.Location = New System.Drawing.Point(8, 754)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(834, 34)
        Me.lblDetailStatus.TabIndex = 30
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(22, 594)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(258, 25)
        Me._lblLabel_0.TabIndex = 32
        Me._lblLabel_0.Tag = "1"
        Me._lblLabel_0.Text = "Weight in each receptacle"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExplosiveID
        '
        Me.lblExplosiveID.BackColor = System.Drawing.SystemColors.Control
        Me.lblExplosiveID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExplosiveID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExplosiveID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExplosiveID.Location = New System.Drawing.Point(24, 642)
        Me.lblExplosiveID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblExplosiveID.Name = "lblExplosiveID"
        Me.lblExplosiveID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExplosiveID.Size = New System.Drawing.Size(242, 26)
        Me.lblExplosiveID.TabIndex = 31
        Me.lblExplosiveID.Tag = "2"
        Me.lblExplosiveID.Text = "Explosive ID / DOT-E"
        Me.lblExplosiveID.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.lblTitle.TabIndex = 29
        Me.lblTitle.Text = "Enter Shipment Information"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizTalvedex
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(848, 796)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.txtExplosiveID)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.cboUnitsAbbr)
        Me.Controls.Add(Me.lkpCustomer)
        Me.Controls.Add(Me.cboModeID)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._lblLabel_0)
        Me.Controls.Add(Me.lblExplosiveID)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizTalvedex"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.Picture1.ResumeLayout(False)
        CType(Me.flxTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents cmdUNNum As System.Windows.Forms.Button
    Public WithEvents txtTemplateSearch As CyleNix.ctlTextBox
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
    Public WithEvents txtExplosiveID As CyleNix.ctlTextBox
    Public WithEvents txtQty As CyleNix.ctlDoubleBox
    Public WithEvents cboUnitsAbbr As CyleNix.ctlComboBox
    Public WithEvents lkpCustomer As IxvaRio.ctlLookup
    Public WithEvents cboModeID As CyleNix.ctlComboBox
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    Public WithEvents lblExplosiveID As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents flxTemplates As System.Windows.Forms.DataGridView
End Class
