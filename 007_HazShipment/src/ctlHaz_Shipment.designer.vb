Partial Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlHaz_Shipment))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.cmdReplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdAdd2Basic = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdTopExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.lkpTemplateName = New IxvaRio.ctlLookup()
        Me.lblTemplate = New System.Windows.Forms.Label()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lkpCustomer = New IxvaRio.ctlLookup()
        Me.cboModeID = New CyleNix.ctlComboBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.fraMaterial = New System.Windows.Forms.Panel()
        Me.pnlMaterials = New System.Windows.Forms.Panel()
        Me.lblForSelectedPackages = New System.Windows.Forms.Label()
        Me.lblMaterials = New System.Windows.Forms.Label()
        Me.cmdERG = New System.Windows.Forms.Button()
        Me.cmdMSDS = New System.Windows.Forms.Button()
        Me.cmdAddTemplateMaterial = New System.Windows.Forms.Button()
        Me.cmdReminder = New System.Windows.Forms.Button()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdSProvisions = New System.Windows.Forms.Button()
        Me.cmdPrintLabel = New System.Windows.Forms.Button()
        Me.cmdDeleteChemical = New System.Windows.Forms.Button()
        Me.cmdViewChemical = New System.Windows.Forms.Button()
        Me.cmdNewChemical = New System.Windows.Forms.Button()
        Me.flxChemical = New System.Windows.Forms.DataGridView()
        Me.cmdVariations = New System.Windows.Forms.Button()
        Me.cmdPackaging = New System.Windows.Forms.Button()
        Me.cmdRegulations = New System.Windows.Forms.Button()
        Me.fraPackage = New System.Windows.Forms.Panel()
        Me.lblPackages = New System.Windows.Forms.Label()
        Me.cmdAddTemplatePackage = New System.Windows.Forms.Button()
        Me.cmdOverpackRegs = New System.Windows.Forms.Button()
        Me.cmdOverpackBox = New System.Windows.Forms.Button()
        Me.cmd3DBox = New System.Windows.Forms.Button()
        Me.cmdOverPack = New System.Windows.Forms.Button()
        Me.cmdDeletePackage = New System.Windows.Forms.Button()
        Me.cmdNewPackage = New System.Windows.Forms.Button()
        Me.flxPackage = New System.Windows.Forms.DataGridView()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me.cmdSaveTemplate = New System.Windows.Forms.Button()
        Me.cmdAddCustomer = New System.Windows.Forms.Button()
        Me.cmdPrintShippingPapers = New System.Windows.Forms.Button()
        Me.cmdNewShipment = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.fraCargoOnly = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.fraMaterial.SuspendLayout()
        Me.pnlMaterials.SuspendLayout()
        CType(Me.flxChemical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPackage.SuspendLayout()
        CType(Me.flxPackage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCargoOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdReplicate, Me.cmdSearch, Me.cmdAdd2Basic, Me.cmdTopExit, Me.BlankToolStripMenuItem, Me.cmdHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(12, 4, 0, 4)
        Me.MenuStrip1.Size = New System.Drawing.Size(1182, 46)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'cmdReplicate
        '
        Me.cmdReplicate.Image = CType(resources.GetObject("cmdReplicate.Image"), System.Drawing.Image)
        Me.cmdReplicate.Name = "cmdReplicate"
        Me.cmdReplicate.Size = New System.Drawing.Size(156, 38)
        Me.cmdReplicate.Text = "Replicate"
        '
        'cmdSearch
        '
        Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(130, 38)
        Me.cmdSearch.Text = "Search"
        '
        'cmdAdd2Basic
        '
        Me.cmdAdd2Basic.Name = "cmdAdd2Basic"
        Me.cmdAdd2Basic.Size = New System.Drawing.Size(150, 38)
        Me.cmdAdd2Basic.Text = "Add 2 Basic"
        '
        'cmdTopExit
        '
        Me.cmdTopExit.Image = CType(resources.GetObject("cmdTopExit.Image"), System.Drawing.Image)
        Me.cmdTopExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTopExit.Name = "cmdTopExit"
        Me.cmdTopExit.Size = New System.Drawing.Size(96, 38)
        Me.cmdTopExit.Text = "Exit"
        '
        'BlankToolStripMenuItem
        '
        Me.BlankToolStripMenuItem.Enabled = False
        Me.BlankToolStripMenuItem.Name = "BlankToolStripMenuItem"
        Me.BlankToolStripMenuItem.Size = New System.Drawing.Size(76, 38)
        Me.BlankToolStripMenuItem.Text = "       "
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(109, 38)
        Me.cmdHelp.Text = "Help"
        '
        'lkpTemplateName
        '
        Me.lkpTemplateName.AllowEdit = False
        Me.lkpTemplateName.Location = New System.Drawing.Point(140, 58)
        Me.lkpTemplateName.Margin = New System.Windows.Forms.Padding(0)
        Me.lkpTemplateName.Name = "lkpTemplateName"
        Me.lkpTemplateName.SelLength = 0
        Me.lkpTemplateName.SelStart = 0
        Me.lkpTemplateName.SelText = ""
        Me.lkpTemplateName.Size = New System.Drawing.Size(240, 32)
        Me.lkpTemplateName.TabIndex = 1
        Me.lkpTemplateName.TableName = Nothing
        Me.lkpTemplateName.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.lkpTemplateName, "Create a New Shipment by Selecting a Template.")
        Me.lkpTemplateName.ToolTip = ""
        Me.lkpTemplateName.UDFLookup = False
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplate.Location = New System.Drawing.Point(12, 66)
        Me.lblTemplate.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(110, 26)
        Me.lblTemplate.TabIndex = 2
        Me.lblTemplate.Tag = "1"
        Me.lblTemplate.Text = "Template"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(398, 66)
        Me.lblCustomer.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(115, 26)
        Me.lblCustomer.TabIndex = 4
        Me.lblCustomer.Tag = "2"
        Me.lblCustomer.Text = "Customer"
        '
        'lkpCustomer
        '
        Me.lkpCustomer.AllowEdit = False
        Me.lkpCustomer.Location = New System.Drawing.Point(526, 58)
        Me.lkpCustomer.Margin = New System.Windows.Forms.Padding(0)
        Me.lkpCustomer.Name = "lkpCustomer"
        Me.lkpCustomer.SelLength = 0
        Me.lkpCustomer.SelStart = 0
        Me.lkpCustomer.SelText = ""
        Me.lkpCustomer.Size = New System.Drawing.Size(240, 32)
        Me.lkpCustomer.TabIndex = 2
        Me.lkpCustomer.TableName = Nothing
        Me.lkpCustomer.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.lkpCustomer, "Change the Customer for this Shipment.")
        Me.lkpCustomer.ToolTip = ""
        Me.lkpCustomer.UDFLookup = False
        '
        'cboModeID
        '
        Me.cboModeID.AutoSearch = CyleNix.clsControls.AutoSearchType.Disabled
        Me.cboModeID.BackColorDDSel = System.Drawing.Color.Empty
        Me.cboModeID.BackColorFixed = System.Drawing.Color.Empty
        Me.cboModeID.BackColorSel = System.Drawing.Color.Empty
        Me.cboModeID.BranchCol = 0
        Me.cboModeID.ColAlign = New Object() {CyleNix.ctlComboBox.ColAlignType.flexAlignGeneral}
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
        Me.cboModeID.Location = New System.Drawing.Point(870, 58)
        Me.cboModeID.Margin = New System.Windows.Forms.Padding(12)
        Me.cboModeID.MaxLength = 0
        Me.cboModeID.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.cboModeID.MousePointer = System.Windows.Forms.Cursors.Default
        Me.cboModeID.Name = "cboModeID"
        Me.cboModeID.RowHiLite = False
        Me.cboModeID.RowHiLtColor = System.Drawing.Color.Empty
        Me.cboModeID.ScrollBars = CyleNix.ctlComboBox.ScrollBarType.Neither
        Me.cboModeID.ShowColumnHeader = True
        Me.cboModeID.Size = New System.Drawing.Size(300, 33)
        Me.cboModeID.Style = CyleNix.ctlComboBox.StyleType.DropDownList
        Me.cboModeID.TabIndex = 3
        Me.cboModeID.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.cboModeID, "Change the Mode for this Shipment.")
        Me.cboModeID.ToolTip = ""
        Me.cboModeID.ValueCol = 0
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(786, 66)
        Me.lblMode.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(70, 26)
        Me.lblMode.TabIndex = 6
        Me.lblMode.Tag = "3"
        Me.lblMode.Text = "Mode"
        '
        'fraMaterial
        '
        Me.fraMaterial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fraMaterial.Controls.Add(Me.pnlMaterials)
        Me.fraMaterial.Controls.Add(Me.cmdERG)
        Me.fraMaterial.Controls.Add(Me.cmdMSDS)
        Me.fraMaterial.Controls.Add(Me.cmdAddTemplateMaterial)
        Me.fraMaterial.Controls.Add(Me.cmdReminder)
        Me.fraMaterial.Controls.Add(Me.cmdInfo)
        Me.fraMaterial.Controls.Add(Me.cmdSProvisions)
        Me.fraMaterial.Controls.Add(Me.cmdPrintLabel)
        Me.fraMaterial.Controls.Add(Me.cmdDeleteChemical)
        Me.fraMaterial.Controls.Add(Me.cmdViewChemical)
        Me.fraMaterial.Controls.Add(Me.cmdNewChemical)
        Me.fraMaterial.Controls.Add(Me.flxChemical)
        Me.fraMaterial.Controls.Add(Me.cmdVariations)
        Me.fraMaterial.Controls.Add(Me.cmdPackaging)
        Me.fraMaterial.Controls.Add(Me.cmdRegulations)
        Me.fraMaterial.Location = New System.Drawing.Point(12, 110)
        Me.fraMaterial.Margin = New System.Windows.Forms.Padding(6)
        Me.fraMaterial.Name = "fraMaterial"
        Me.fraMaterial.Size = New System.Drawing.Size(1102, 222)
        Me.fraMaterial.TabIndex = 4
        '
        'pnlMaterials
        '
        Me.pnlMaterials.Controls.Add(Me.lblForSelectedPackages)
        Me.pnlMaterials.Controls.Add(Me.lblMaterials)
        Me.pnlMaterials.Location = New System.Drawing.Point(388, 6)
        Me.pnlMaterials.Margin = New System.Windows.Forms.Padding(6)
        Me.pnlMaterials.Name = "pnlMaterials"
        Me.pnlMaterials.Size = New System.Drawing.Size(450, 40)
        Me.pnlMaterials.TabIndex = 42
        '
        'lblForSelectedPackages
        '
        Me.lblForSelectedPackages.AutoSize = True
        Me.lblForSelectedPackages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForSelectedPackages.ForeColor = System.Drawing.Color.Blue
        Me.lblForSelectedPackages.Location = New System.Drawing.Point(156, 4)
        Me.lblForSelectedPackages.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblForSelectedPackages.Name = "lblForSelectedPackages"
        Me.lblForSelectedPackages.Size = New System.Drawing.Size(271, 29)
        Me.lblForSelectedPackages.TabIndex = 40
        Me.lblForSelectedPackages.Text = "(for Selected Packages)"
        '
        'lblMaterials
        '
        Me.lblMaterials.AutoSize = True
        Me.lblMaterials.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterials.Location = New System.Drawing.Point(6, 4)
        Me.lblMaterials.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMaterials.Name = "lblMaterials"
        Me.lblMaterials.Size = New System.Drawing.Size(133, 31)
        Me.lblMaterials.TabIndex = 39
        Me.lblMaterials.Text = "Materials"
        '
        'cmdERG
        '
        Me.cmdERG.Location = New System.Drawing.Point(948, 2)
        Me.cmdERG.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdERG.Name = "cmdERG"
        Me.cmdERG.Size = New System.Drawing.Size(142, 46)
        Me.cmdERG.TabIndex = 7
        Me.cmdERG.Text = "ERG #"
        Me.ToolTip1.SetToolTip(Me.cmdERG, "Show the ERG (Emergency Regulation Guide) number for this shipment.")
        Me.cmdERG.UseVisualStyleBackColor = True
        '
        'cmdMSDS
        '
        Me.cmdMSDS.Location = New System.Drawing.Point(178, 2)
        Me.cmdMSDS.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdMSDS.Name = "cmdMSDS"
        Me.cmdMSDS.Size = New System.Drawing.Size(168, 46)
        Me.cmdMSDS.TabIndex = 6
        Me.cmdMSDS.Text = "MSDS"
        Me.ToolTip1.SetToolTip(Me.cmdMSDS, "Display the Material Safety Data Sheet.")
        Me.cmdMSDS.UseVisualStyleBackColor = True
        '
        'cmdAddTemplateMaterial
        '
        Me.cmdAddTemplateMaterial.Location = New System.Drawing.Point(8, 2)
        Me.cmdAddTemplateMaterial.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdAddTemplateMaterial.Name = "cmdAddTemplateMaterial"
        Me.cmdAddTemplateMaterial.Size = New System.Drawing.Size(168, 46)
        Me.cmdAddTemplateMaterial.TabIndex = 5
        Me.cmdAddTemplateMaterial.Text = "Add Template"
        Me.ToolTip1.SetToolTip(Me.cmdAddTemplateMaterial, "Add the Material of a Template to the Selected Package.")
        Me.cmdAddTemplateMaterial.UseVisualStyleBackColor = True
        '
        'cmdReminder
        '
        Me.cmdReminder.Location = New System.Drawing.Point(954, 172)
        Me.cmdReminder.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdReminder.Name = "cmdReminder"
        Me.cmdReminder.Size = New System.Drawing.Size(138, 46)
        Me.cmdReminder.TabIndex = 15
        Me.cmdReminder.Text = "Limits Rem."
        Me.ToolTip1.SetToolTip(Me.cmdReminder, "Show the Limits Reminder Screen.")
        Me.cmdReminder.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.Location = New System.Drawing.Point(824, 172)
        Me.cmdInfo.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(128, 46)
        Me.cmdInfo.TabIndex = 14
        Me.cmdInfo.Text = "Info"
        Me.ToolTip1.SetToolTip(Me.cmdInfo, "Show additional Information for the Selected Material.")
        Me.cmdInfo.UseVisualStyleBackColor = True
        '
        'cmdSProvisions
        '
        Me.cmdSProvisions.Location = New System.Drawing.Point(530, 172)
        Me.cmdSProvisions.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdSProvisions.Name = "cmdSProvisions"
        Me.cmdSProvisions.Size = New System.Drawing.Size(154, 46)
        Me.cmdSProvisions.TabIndex = 12
        Me.cmdSProvisions.Text = "S. Provisions"
        Me.ToolTip1.SetToolTip(Me.cmdSProvisions, "Show any Special Provisions for this Material.")
        Me.cmdSProvisions.UseVisualStyleBackColor = True
        '
        'cmdPrintLabel
        '
        Me.cmdPrintLabel.Location = New System.Drawing.Point(398, 172)
        Me.cmdPrintLabel.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdPrintLabel.Name = "cmdPrintLabel"
        Me.cmdPrintLabel.Size = New System.Drawing.Size(134, 46)
        Me.cmdPrintLabel.TabIndex = 11
        Me.cmdPrintLabel.Text = "Print Label"
        Me.ToolTip1.SetToolTip(Me.cmdPrintLabel, "Print a Label for the Selected Material.")
        Me.cmdPrintLabel.UseVisualStyleBackColor = True
        '
        'cmdDeleteChemical
        '
        Me.cmdDeleteChemical.Image = CType(resources.GetObject("cmdDeleteChemical.Image"), System.Drawing.Image)
        Me.cmdDeleteChemical.Location = New System.Drawing.Point(270, 172)
        Me.cmdDeleteChemical.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdDeleteChemical.Name = "cmdDeleteChemical"
        Me.cmdDeleteChemical.Size = New System.Drawing.Size(128, 46)
        Me.cmdDeleteChemical.TabIndex = 10
        Me.cmdDeleteChemical.Text = "Delete"
        Me.cmdDeleteChemical.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdDeleteChemical, "Delete the Selected Material.")
        Me.cmdDeleteChemical.UseVisualStyleBackColor = True
        '
        'cmdViewChemical
        '
        Me.cmdViewChemical.Image = CType(resources.GetObject("cmdViewChemical.Image"), System.Drawing.Image)
        Me.cmdViewChemical.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdViewChemical.Location = New System.Drawing.Point(140, 172)
        Me.cmdViewChemical.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdViewChemical.Name = "cmdViewChemical"
        Me.cmdViewChemical.Size = New System.Drawing.Size(128, 46)
        Me.cmdViewChemical.TabIndex = 9
        Me.cmdViewChemical.Text = "Edit"
        Me.cmdViewChemical.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdViewChemical, "Edit the Selected Material.")
        Me.cmdViewChemical.UseVisualStyleBackColor = True
        '
        'cmdNewChemical
        '
        Me.cmdNewChemical.Image = CType(resources.GetObject("cmdNewChemical.Image"), System.Drawing.Image)
        Me.cmdNewChemical.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNewChemical.Location = New System.Drawing.Point(10, 172)
        Me.cmdNewChemical.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdNewChemical.Name = "cmdNewChemical"
        Me.cmdNewChemical.Size = New System.Drawing.Size(128, 46)
        Me.cmdNewChemical.TabIndex = 8
        Me.cmdNewChemical.Text = "Add"
        Me.cmdNewChemical.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNewChemical.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdNewChemical, "Add a Material to the Selected Package.")
        Me.cmdNewChemical.UseVisualStyleBackColor = True
        '
        'flxChemical
        '
        Me.flxChemical.AllowUserToAddRows = False
        Me.flxChemical.AllowUserToDeleteRows = False
        Me.flxChemical.AllowUserToResizeColumns = False
        Me.flxChemical.AllowUserToResizeRows = False
        Me.flxChemical.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxChemical.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxChemical.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxChemical.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxChemical.Location = New System.Drawing.Point(10, 54)
        Me.flxChemical.Margin = New System.Windows.Forms.Padding(6)
        Me.flxChemical.MultiSelect = False
        Me.flxChemical.Name = "flxChemical"
        Me.flxChemical.RowHeadersWidth = 10
        Me.flxChemical.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxChemical.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxChemical.Size = New System.Drawing.Size(1080, 114)
        Me.flxChemical.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.flxChemical, "Select a Material (Double-Click to Edit).")
        '
        'cmdVariations
        '
        Me.cmdVariations.Location = New System.Drawing.Point(950, 2)
        Me.cmdVariations.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdVariations.Name = "cmdVariations"
        Me.cmdVariations.Size = New System.Drawing.Size(142, 46)
        Me.cmdVariations.TabIndex = 39
        Me.cmdVariations.Text = "Variations"
        Me.cmdVariations.UseVisualStyleBackColor = True
        '
        'cmdPackaging
        '
        Me.cmdPackaging.Location = New System.Drawing.Point(684, 172)
        Me.cmdPackaging.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdPackaging.Name = "cmdPackaging"
        Me.cmdPackaging.Size = New System.Drawing.Size(138, 46)
        Me.cmdPackaging.TabIndex = 13
        Me.cmdPackaging.Text = "Packaging"
        Me.ToolTip1.SetToolTip(Me.cmdPackaging, "Show the Packaging Instructions for the Selected Material.")
        Me.cmdPackaging.UseVisualStyleBackColor = True
        '
        'cmdRegulations
        '
        Me.cmdRegulations.Location = New System.Drawing.Point(684, 172)
        Me.cmdRegulations.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdRegulations.Name = "cmdRegulations"
        Me.cmdRegulations.Size = New System.Drawing.Size(142, 46)
        Me.cmdRegulations.TabIndex = 40
        Me.cmdRegulations.Text = "Regulations"
        Me.ToolTip1.SetToolTip(Me.cmdRegulations, "Show any applicable regulations.")
        Me.cmdRegulations.UseVisualStyleBackColor = True
        '
        'fraPackage
        '
        Me.fraPackage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fraPackage.Controls.Add(Me.lblPackages)
        Me.fraPackage.Controls.Add(Me.cmdAddTemplatePackage)
        Me.fraPackage.Controls.Add(Me.cmdOverpackRegs)
        Me.fraPackage.Controls.Add(Me.cmdOverpackBox)
        Me.fraPackage.Controls.Add(Me.cmd3DBox)
        Me.fraPackage.Controls.Add(Me.cmdOverPack)
        Me.fraPackage.Controls.Add(Me.cmdDeletePackage)
        Me.fraPackage.Controls.Add(Me.cmdNewPackage)
        Me.fraPackage.Controls.Add(Me.flxPackage)
        Me.fraPackage.Location = New System.Drawing.Point(10, 350)
        Me.fraPackage.Margin = New System.Windows.Forms.Padding(6)
        Me.fraPackage.Name = "fraPackage"
        Me.fraPackage.Size = New System.Drawing.Size(1102, 222)
        Me.fraPackage.TabIndex = 9
        '
        'lblPackages
        '
        Me.lblPackages.AutoSize = True
        Me.lblPackages.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPackages.Location = New System.Drawing.Point(482, 8)
        Me.lblPackages.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPackages.Name = "lblPackages"
        Me.lblPackages.Size = New System.Drawing.Size(142, 31)
        Me.lblPackages.TabIndex = 38
        Me.lblPackages.Text = "Packages"
        '
        'cmdAddTemplatePackage
        '
        Me.cmdAddTemplatePackage.Location = New System.Drawing.Point(8, 2)
        Me.cmdAddTemplatePackage.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdAddTemplatePackage.Name = "cmdAddTemplatePackage"
        Me.cmdAddTemplatePackage.Size = New System.Drawing.Size(168, 46)
        Me.cmdAddTemplatePackage.TabIndex = 16
        Me.cmdAddTemplatePackage.Text = "Add Template"
        Me.ToolTip1.SetToolTip(Me.cmdAddTemplatePackage, "Add the Template Package to the Selected Shipment.")
        Me.cmdAddTemplatePackage.UseVisualStyleBackColor = True
        '
        'cmdOverpackRegs
        '
        Me.cmdOverpackRegs.Location = New System.Drawing.Point(906, 172)
        Me.cmdOverpackRegs.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdOverpackRegs.Name = "cmdOverpackRegs"
        Me.cmdOverpackRegs.Size = New System.Drawing.Size(184, 46)
        Me.cmdOverpackRegs.TabIndex = 22
        Me.cmdOverpackRegs.Text = "Overpack Regs"
        Me.ToolTip1.SetToolTip(Me.cmdOverpackRegs, "Show the Overpack Regulations (173.25).")
        Me.cmdOverpackRegs.UseVisualStyleBackColor = True
        Me.cmdOverpackRegs.Visible = False
        '
        'cmdOverpackBox
        '
        Me.cmdOverpackBox.Location = New System.Drawing.Point(730, 172)
        Me.cmdOverpackBox.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdOverpackBox.Name = "cmdOverpackBox"
        Me.cmdOverpackBox.Size = New System.Drawing.Size(174, 46)
        Me.cmdOverpackBox.TabIndex = 21
        Me.cmdOverpackBox.Text = "Overpack Box"
        Me.ToolTip1.SetToolTip(Me.cmdOverpackBox, "Show the Overpack Box of the Selected Package.")
        Me.cmdOverpackBox.UseVisualStyleBackColor = True
        Me.cmdOverpackBox.Visible = False
        '
        'cmd3DBox
        '
        Me.cmd3DBox.Location = New System.Drawing.Point(542, 172)
        Me.cmd3DBox.Margin = New System.Windows.Forms.Padding(6)
        Me.cmd3DBox.Name = "cmd3DBox"
        Me.cmd3DBox.Size = New System.Drawing.Size(184, 46)
        Me.cmd3DBox.TabIndex = 20
        Me.cmd3DBox.Text = "3D Box"
        Me.ToolTip1.SetToolTip(Me.cmd3DBox, "Show a 3-Dimensional Box of the Selected Package.")
        Me.cmd3DBox.UseVisualStyleBackColor = True
        '
        'cmdOverPack
        '
        Me.cmdOverPack.Location = New System.Drawing.Point(340, 172)
        Me.cmdOverPack.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdOverPack.Name = "cmdOverPack"
        Me.cmdOverPack.Size = New System.Drawing.Size(200, 46)
        Me.cmdOverPack.TabIndex = 19
        Me.cmdOverPack.Text = "Overpack?"
        Me.ToolTip1.SetToolTip(Me.cmdOverPack, "Select Packages to Overpack.")
        Me.cmdOverPack.UseVisualStyleBackColor = True
        '
        'cmdDeletePackage
        '
        Me.cmdDeletePackage.Image = CType(resources.GetObject("cmdDeletePackage.Image"), System.Drawing.Image)
        Me.cmdDeletePackage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDeletePackage.Location = New System.Drawing.Point(138, 172)
        Me.cmdDeletePackage.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdDeletePackage.Name = "cmdDeletePackage"
        Me.cmdDeletePackage.Size = New System.Drawing.Size(128, 46)
        Me.cmdDeletePackage.TabIndex = 18
        Me.cmdDeletePackage.Text = "Delete"
        Me.cmdDeletePackage.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdDeletePackage, "Delete the Selected Package from the Shipment.")
        Me.cmdDeletePackage.UseVisualStyleBackColor = True
        '
        'cmdNewPackage
        '
        Me.cmdNewPackage.Image = CType(resources.GetObject("cmdNewPackage.Image"), System.Drawing.Image)
        Me.cmdNewPackage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNewPackage.Location = New System.Drawing.Point(8, 172)
        Me.cmdNewPackage.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdNewPackage.Name = "cmdNewPackage"
        Me.cmdNewPackage.Size = New System.Drawing.Size(128, 46)
        Me.cmdNewPackage.TabIndex = 17
        Me.cmdNewPackage.Text = "Add"
        Me.cmdNewPackage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNewPackage.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdNewPackage, "Add a Package to the Shipment.")
        Me.cmdNewPackage.UseVisualStyleBackColor = True
        '
        'flxPackage
        '
        Me.flxPackage.AllowUserToAddRows = False
        Me.flxPackage.AllowUserToDeleteRows = False
        Me.flxPackage.AllowUserToResizeColumns = False
        Me.flxPackage.AllowUserToResizeRows = False
        Me.flxPackage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxPackage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPackage.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxPackage.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxPackage.Location = New System.Drawing.Point(8, 52)
        Me.flxPackage.Margin = New System.Windows.Forms.Padding(6)
        Me.flxPackage.MultiSelect = False
        Me.flxPackage.Name = "flxPackage"
        Me.flxPackage.RowHeadersWidth = 10
        Me.flxPackage.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxPackage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxPackage.Size = New System.Drawing.Size(1080, 114)
        Me.flxPackage.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.flxPackage, "Select a Package.")
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.Location = New System.Drawing.Point(10, 644)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.Size = New System.Drawing.Size(1106, 46)
        Me.lblDetailStatus.TabIndex = 10
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSaveTemplate
        '
        Me.cmdSaveTemplate.Location = New System.Drawing.Point(8, 584)
        Me.cmdSaveTemplate.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdSaveTemplate.Name = "cmdSaveTemplate"
        Me.cmdSaveTemplate.Size = New System.Drawing.Size(208, 46)
        Me.cmdSaveTemplate.TabIndex = 23
        Me.cmdSaveTemplate.Text = "Save Template"
        Me.ToolTip1.SetToolTip(Me.cmdSaveTemplate, "Save the Current Shipment as a Template.")
        Me.cmdSaveTemplate.UseVisualStyleBackColor = True
        '
        'cmdAddCustomer
        '
        Me.cmdAddCustomer.Location = New System.Drawing.Point(234, 584)
        Me.cmdAddCustomer.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdAddCustomer.Name = "cmdAddCustomer"
        Me.cmdAddCustomer.Size = New System.Drawing.Size(208, 46)
        Me.cmdAddCustomer.TabIndex = 24
        Me.cmdAddCustomer.Text = "Add Customer"
        Me.ToolTip1.SetToolTip(Me.cmdAddCustomer, "Add a Customer.")
        Me.cmdAddCustomer.UseVisualStyleBackColor = True
        '
        'cmdPrintShippingPapers
        '
        Me.cmdPrintShippingPapers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintShippingPapers.Location = New System.Drawing.Point(454, 584)
        Me.cmdPrintShippingPapers.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdPrintShippingPapers.Name = "cmdPrintShippingPapers"
        Me.cmdPrintShippingPapers.Size = New System.Drawing.Size(218, 46)
        Me.cmdPrintShippingPapers.TabIndex = 25
        Me.cmdPrintShippingPapers.Text = "Shipping Papers"
        Me.ToolTip1.SetToolTip(Me.cmdPrintShippingPapers, "View/Print the Shipping Papers.")
        Me.cmdPrintShippingPapers.UseVisualStyleBackColor = True
        '
        'cmdNewShipment
        '
        Me.cmdNewShipment.Location = New System.Drawing.Point(684, 584)
        Me.cmdNewShipment.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdNewShipment.Name = "cmdNewShipment"
        Me.cmdNewShipment.Size = New System.Drawing.Size(208, 46)
        Me.cmdNewShipment.TabIndex = 26
        Me.cmdNewShipment.Text = "New Shipment"
        Me.ToolTip1.SetToolTip(Me.cmdNewShipment, "Start a New Shipment.")
        Me.cmdNewShipment.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(906, 584)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(6)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(208, 46)
        Me.cmdExit.TabIndex = 27
        Me.cmdExit.Text = "Exit"
        Me.ToolTip1.SetToolTip(Me.cmdExit, "Close the Shipments Screen.")
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'fraCargoOnly
        '
        Me.fraCargoOnly.Image = CType(resources.GetObject("fraCargoOnly.Image"), System.Drawing.Image)
        Me.fraCargoOnly.Location = New System.Drawing.Point(1032, 0)
        Me.fraCargoOnly.Margin = New System.Windows.Forms.Padding(6)
        Me.fraCargoOnly.Name = "fraCargoOnly"
        Me.fraCargoOnly.Size = New System.Drawing.Size(78, 60)
        Me.fraCargoOnly.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.fraCargoOnly.TabIndex = 16
        Me.fraCargoOnly.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'ctlHaz_Shipment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.fraCargoOnly)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdNewShipment)
        Me.Controls.Add(Me.cmdPrintShippingPapers)
        Me.Controls.Add(Me.cmdAddCustomer)
        Me.Controls.Add(Me.cmdSaveTemplate)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.fraPackage)
        Me.Controls.Add(Me.fraMaterial)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.cboModeID)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.lkpCustomer)
        Me.Controls.Add(Me.lblTemplate)
        Me.Controls.Add(Me.lkpTemplateName)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "ctlHaz_Shipment"
        Me.Size = New System.Drawing.Size(1182, 710)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.fraMaterial.ResumeLayout(False)
        Me.pnlMaterials.ResumeLayout(False)
        Me.pnlMaterials.PerformLayout()
        CType(Me.flxChemical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPackage.ResumeLayout(False)
        Me.fraPackage.PerformLayout()
        CType(Me.flxPackage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCargoOnly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
