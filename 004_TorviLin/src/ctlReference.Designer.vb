Partial Class ctlReference
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlReference))
        Me.picSplitter = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.cmdExit2 = New System.Windows.Forms.Button()
        Me.tabReference = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SWToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdExitLeft = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd2 = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripSplitButton()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplicateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdAddDup = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdFieldReplace = New System.Windows.Forms.ToolStripSplitButton()
        Me.cmdReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMerge = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdMergeSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.cmdRefreshSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdFind = New System.Windows.Forms.ToolStripSplitButton()
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetrieveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdAdvFind = New System.Windows.Forms.ToolStripButton()
        Me.cmdFindSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdQuery = New System.Windows.Forms.ToolStripButton()
        Me.cmdImport = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripSplitButton()
        Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExtra = New System.Windows.Forms.ToolStripButton()
        Me.cmdExtraSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExit = New System.Windows.Forms.ToolStripButton()
        Me.cmdExitSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSpace = New System.Windows.Forms.ToolStripButton()
        Me.cmdSpaceSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdHelp = New System.Windows.Forms.ToolStripButton()
        Me.picDetailStatus = New System.Windows.Forms.StatusStrip()
        Me.lblDetailStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblEditStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlReference = New System.Windows.Forms.Panel()
        Me.fraReference = New System.Windows.Forms.Panel()
        Me.picStatus = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grdReference = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PopupGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopupGridMenu_SaveGridCoord = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldAttr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FieldAttr_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldAttr_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldAttr_Lookup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FieldAttr_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldAttr_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.FieldAttr_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FieldAttr_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GridAttr_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_Replicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_SepAdd = New System.Windows.Forms.ToolStripSeparator()
        Me.GridAttr_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_SepDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.GridAttr_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_SepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.GridAttr_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridAttr_SaveGridCoord = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        CType(Me.picSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.tabReference.SuspendLayout()
        Me.SWToolBar.SuspendLayout()
        Me.picDetailStatus.SuspendLayout()
        Me.fraReference.SuspendLayout()
        Me.picStatus.SuspendLayout()
        Me.PopupGridMenu.SuspendLayout()
        Me.FieldAttr.SuspendLayout()
        Me.GridAttr.SuspendLayout()
        Me.SuspendLayout()
        '
        'picSplitter
        '
        Me.picSplitter.BackColor = System.Drawing.Color.Black
        Me.picSplitter.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.picSplitter.Location = New System.Drawing.Point(201, 0)
        Me.picSplitter.Name = "picSplitter"
        Me.picSplitter.Size = New System.Drawing.Size(2, 374)
        Me.picSplitter.TabIndex = 7
        Me.picSplitter.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.cmdExit2)
        Me.Frame1.Controls.Add(Me.tabReference)
        Me.Frame1.Controls.Add(Me.lblTitle)
        Me.Frame1.Controls.Add(Me.SWToolBar)
        Me.Frame1.Controls.Add(Me.picDetailStatus)
        Me.Frame1.Controls.Add(Me.pnlReference)
        Me.Frame1.Location = New System.Drawing.Point(206, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(564, 382)
        Me.Frame1.TabIndex = 8
        '
        'cmdExit2
        '
        Me.cmdExit2.Image = CType(resources.GetObject("cmdExit2.Image"), System.Drawing.Image)
        Me.cmdExit2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExit2.Location = New System.Drawing.Point(101, 28)
        Me.cmdExit2.Name = "cmdExit2"
        Me.cmdExit2.Size = New System.Drawing.Size(127, 40)
        Me.cmdExit2.TabIndex = 10
        Me.cmdExit2.Text = "No Records Exist (Exit)"
        Me.cmdExit2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExit2.UseVisualStyleBackColor = True
        Me.cmdExit2.Visible = False
        '
        'tabReference
        '
        Me.tabReference.Controls.Add(Me.TabPage1)
        Me.tabReference.Controls.Add(Me.TabPage2)
        Me.tabReference.ItemSize = New System.Drawing.Size(100, 18)
        Me.tabReference.Location = New System.Drawing.Point(7, 67)
        Me.tabReference.Name = "tabReference"
        Me.tabReference.SelectedIndex = 0
        Me.tabReference.Size = New System.Drawing.Size(402, 290)
        Me.tabReference.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabReference.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(394, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(394, 264)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(3, 34)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(409, 23)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Title"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SWToolBar
        '
        Me.SWToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.SWToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdExitLeft, Me.cmdAdd2, Me.cmdAdd, Me.cmdAddDup, Me.cmdSave, Me.cmdCancel, Me.cmdDelete, Me.ToolStripSeparator5, Me.cmdFieldReplace, Me.cmdMergeSep, Me.cmdRefresh, Me.cmdRefreshSep, Me.cmdFind, Me.cmdAdvFind, Me.cmdFindSep, Me.cmdQuery, Me.cmdImport, Me.cmdPrint, Me.ToolStripSeparator4, Me.cmdExtra, Me.cmdExtraSep, Me.cmdExit, Me.cmdExitSep, Me.cmdSpace, Me.cmdSpaceSep, Me.cmdHelp})
        Me.SWToolBar.Location = New System.Drawing.Point(0, 0)
        Me.SWToolBar.Name = "SWToolBar"
        Me.SWToolBar.Size = New System.Drawing.Size(564, 25)
        Me.SWToolBar.TabIndex = 7
        '
        'cmdExitLeft
        '
        Me.cmdExitLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdExitLeft.Image = CType(resources.GetObject("cmdExitLeft.Image"), System.Drawing.Image)
        Me.cmdExitLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExitLeft.Name = "cmdExitLeft"
        Me.cmdExitLeft.Size = New System.Drawing.Size(23, 22)
        Me.cmdExitLeft.Text = "Exit (Ctrl+F4)"
        '
        'cmdAdd2
        '
        Me.cmdAdd2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAdd2.Image = CType(resources.GetObject("cmdAdd2.Image"), System.Drawing.Image)
        Me.cmdAdd2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd2.Name = "cmdAdd2"
        Me.cmdAdd2.Size = New System.Drawing.Size(23, 22)
        Me.cmdAdd2.Text = "Add"
        '
        'cmdAdd
        '
        Me.cmdAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAdd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.ReplicateToolStripMenuItem})
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(32, 22)
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.ToolTipText = "Add"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = CType(resources.GetObject("AddToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'ReplicateToolStripMenuItem
        '
        Me.ReplicateToolStripMenuItem.Image = CType(resources.GetObject("ReplicateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReplicateToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReplicateToolStripMenuItem.Name = "ReplicateToolStripMenuItem"
        Me.ReplicateToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.ReplicateToolStripMenuItem.Text = "Copy"
        '
        'cmdAddDup
        '
        Me.cmdAddDup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddDup.Image = CType(resources.GetObject("cmdAddDup.Image"), System.Drawing.Image)
        Me.cmdAddDup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddDup.Name = "cmdAddDup"
        Me.cmdAddDup.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddDup.Text = "Copy"
        Me.cmdAddDup.ToolTipText = "Copy"
        '
        'cmdSave
        '
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 22)
        Me.cmdSave.Text = "Save (Ctrl+S)"
        '
        'cmdCancel
        '
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(23, 22)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.ToolTipText = "Cancel (Esc)"
        '
        'cmdDelete
        '
        Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(23, 22)
        Me.cmdDelete.Text = "Delete (Ctrl+D)"
        Me.cmdDelete.ToolTipText = "Delete (Ctrl+D)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmdFieldReplace
        '
        Me.cmdFieldReplace.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFieldReplace.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdReplace, Me.cmdMerge})
        Me.cmdFieldReplace.Image = CType(resources.GetObject("cmdFieldReplace.Image"), System.Drawing.Image)
        Me.cmdFieldReplace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFieldReplace.Name = "cmdFieldReplace"
        Me.cmdFieldReplace.Size = New System.Drawing.Size(32, 22)
        '
        'cmdReplace
        '
        Me.cmdReplace.Image = CType(resources.GetObject("cmdReplace.Image"), System.Drawing.Image)
        Me.cmdReplace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(115, 22)
        Me.cmdReplace.Text = "Replace"
        '
        'cmdMerge
        '
        Me.cmdMerge.Image = CType(resources.GetObject("cmdMerge.Image"), System.Drawing.Image)
        Me.cmdMerge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(115, 22)
        Me.cmdMerge.Text = "Merge"
        '
        'cmdMergeSep
        '
        Me.cmdMergeSep.Name = "cmdMergeSep"
        Me.cmdMergeSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdRefresh
        '
        Me.cmdRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(23, 22)
        Me.cmdRefresh.ToolTipText = "Refresh/Update (F5)"
        '
        'cmdRefreshSep
        '
        Me.cmdRefreshSep.Name = "cmdRefreshSep"
        Me.cmdRefreshSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdFind
        '
        Me.cmdFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindToolStripMenuItem, Me.RetrieveAllToolStripMenuItem})
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(32, 22)
        Me.cmdFind.ToolTipText = "Find/Search (Ctrl+F)"
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Image = CType(resources.GetObject("FindToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.FindToolStripMenuItem.Text = "Find"
        Me.FindToolStripMenuItem.ToolTipText = "Find/Search (Ctrl+F)"
        '
        'RetrieveAllToolStripMenuItem
        '
        Me.RetrieveAllToolStripMenuItem.Name = "RetrieveAllToolStripMenuItem"
        Me.RetrieveAllToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.RetrieveAllToolStripMenuItem.Text = "Retrieve All"
        Me.RetrieveAllToolStripMenuItem.ToolTipText = "Retrieve All Records"
        '
        'cmdAdvFind
        '
        Me.cmdAdvFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAdvFind.Image = CType(resources.GetObject("cmdAdvFind.Image"), System.Drawing.Image)
        Me.cmdAdvFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdvFind.Name = "cmdAdvFind"
        Me.cmdAdvFind.Size = New System.Drawing.Size(23, 22)
        Me.cmdAdvFind.Text = "ToolStripButton1"
        Me.cmdAdvFind.ToolTipText = "Advanced / Named Search"
        '
        'cmdFindSep
        '
        Me.cmdFindSep.Name = "cmdFindSep"
        Me.cmdFindSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdQuery
        '
        Me.cmdQuery.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdQuery.Image = CType(resources.GetObject("cmdQuery.Image"), System.Drawing.Image)
        Me.cmdQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.Size = New System.Drawing.Size(23, 22)
        Me.cmdQuery.Text = "ToolStripButton1"
        Me.cmdQuery.ToolTipText = "Query Builder (Ctrl+Q)"
        '
        'cmdImport
        '
        Me.cmdImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(23, 22)
        Me.cmdImport.Text = "Import Data"
        '
        'cmdPrint
        '
        Me.cmdPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintListToolStripMenuItem, Me.PrintWindowToolStripMenuItem, Me.PrintScreenToolStripMenuItem})
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(32, 22)
        Me.cmdPrint.Text = "ToolStripSplitButton1"
        Me.cmdPrint.ToolTipText = "Print List (Ctrl+P)"
        '
        'PrintListToolStripMenuItem
        '
        Me.PrintListToolStripMenuItem.Image = CType(resources.GetObject("PrintListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintListToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintListToolStripMenuItem.Name = "PrintListToolStripMenuItem"
        Me.PrintListToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintListToolStripMenuItem.Text = "Print List"
        Me.PrintListToolStripMenuItem.ToolTipText = "Print List"
        '
        'PrintWindowToolStripMenuItem
        '
        Me.PrintWindowToolStripMenuItem.Image = CType(resources.GetObject("PrintWindowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintWindowToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintWindowToolStripMenuItem.Name = "PrintWindowToolStripMenuItem"
        Me.PrintWindowToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintWindowToolStripMenuItem.Text = "Print Window"
        Me.PrintWindowToolStripMenuItem.ToolTipText = "Print Window"
        '
        'PrintScreenToolStripMenuItem
        '
        Me.PrintScreenToolStripMenuItem.Image = CType(resources.GetObject("PrintScreenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintScreenToolStripMenuItem.Name = "PrintScreenToolStripMenuItem"
        Me.PrintScreenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintScreenToolStripMenuItem.Text = "Print Screen"
        Me.PrintScreenToolStripMenuItem.ToolTipText = "Print Screen"
        Me.PrintScreenToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdExtra
        '
        Me.cmdExtra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdExtra.Image = CType(resources.GetObject("cmdExtra.Image"), System.Drawing.Image)
        Me.cmdExtra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExtra.Name = "cmdExtra"
        Me.cmdExtra.Size = New System.Drawing.Size(36, 22)
        Me.cmdExtra.Text = "Extra"
        Me.cmdExtra.Visible = False
        '
        'cmdExtraSep
        '
        Me.cmdExtraSep.Name = "cmdExtraSep"
        Me.cmdExtraSep.Size = New System.Drawing.Size(6, 25)
        Me.cmdExtraSep.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(23, 22)
        Me.cmdExit.Text = "Exit (Ctrl+F4)"
        '
        'cmdExitSep
        '
        Me.cmdExitSep.Name = "cmdExitSep"
        Me.cmdExitSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSpace
        '
        Me.cmdSpace.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.cmdSpace.Enabled = False
        Me.cmdSpace.Image = CType(resources.GetObject("cmdSpace.Image"), System.Drawing.Image)
        Me.cmdSpace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSpace.Name = "cmdSpace"
        Me.cmdSpace.Size = New System.Drawing.Size(23, 22)
        '
        'cmdSpaceSep
        '
        Me.cmdSpaceSep.Name = "cmdSpaceSep"
        Me.cmdSpaceSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdHelp
        '
        Me.cmdHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(23, 22)
        Me.cmdHelp.Text = "ToolStripButton2"
        Me.cmdHelp.ToolTipText = "Help (F1)"
        '
        'picDetailStatus
        '
        Me.picDetailStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDetailStatus, Me.lblEditStatus})
        Me.picDetailStatus.Location = New System.Drawing.Point(0, 360)
        Me.picDetailStatus.Name = "picDetailStatus"
        Me.picDetailStatus.Size = New System.Drawing.Size(564, 22)
        Me.picDetailStatus.SizingGrip = False
        Me.picDetailStatus.TabIndex = 6
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.AutoSize = False
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.Size = New System.Drawing.Size(72, 17)
        Me.lblDetailStatus.Text = "Detail Status"
        '
        'lblEditStatus
        '
        Me.lblEditStatus.AutoSize = False
        Me.lblEditStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblEditStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblEditStatus.Name = "lblEditStatus"
        Me.lblEditStatus.Size = New System.Drawing.Size(40, 17)
        Me.lblEditStatus.Text = "VIEW"
        '
        'pnlReference
        '
        Me.pnlReference.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlReference.Location = New System.Drawing.Point(7, 60)
        Me.pnlReference.Name = "pnlReference"
        Me.pnlReference.Size = New System.Drawing.Size(200, 100)
        Me.pnlReference.TabIndex = 0
        '
        'fraReference
        '
        Me.fraReference.Controls.Add(Me.picStatus)
        Me.fraReference.Controls.Add(Me.grdReference)
        Me.fraReference.Location = New System.Drawing.Point(0, 0)
        Me.fraReference.Name = "fraReference"
        Me.fraReference.Size = New System.Drawing.Size(200, 360)
        Me.fraReference.TabIndex = 11
        '
        'picStatus
        '
        Me.picStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.picStatus.Location = New System.Drawing.Point(0, 338)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(200, 22)
        Me.picStatus.SizingGrip = False
        Me.picStatus.TabIndex = 11
        '
        'lblStatus
        '
        Me.lblStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(28, 17)
        Me.lblStatus.Text = "200 "
        '
        'grdReference
        '
        Me.grdReference.CheckBoxes = True
        Me.grdReference.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.grdReference.ContextMenuStrip = Me.PopupGridMenu
        Me.grdReference.FullRowSelect = True
        Me.grdReference.GridLines = True
        Me.grdReference.HideSelection = False
        Me.grdReference.Location = New System.Drawing.Point(0, 0)
        Me.grdReference.Name = "grdReference"
        Me.grdReference.Size = New System.Drawing.Size(195, 353)
        Me.grdReference.TabIndex = 10
        Me.grdReference.UseCompatibleStateImageBehavior = False
        Me.grdReference.View = System.Windows.Forms.View.Details
        '
        'PopupGridMenu
        '
        Me.PopupGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopupGridMenu_SaveGridCoord})
        Me.PopupGridMenu.Name = "PopupGridMenu"
        Me.PopupGridMenu.Size = New System.Drawing.Size(226, 28)
        '
        'PopupGridMenu_SaveGridCoord
        '
        Me.PopupGridMenu_SaveGridCoord.Name = "PopupGridMenu_SaveGridCoord"
        Me.PopupGridMenu_SaveGridCoord.Size = New System.Drawing.Size(225, 24)
        Me.PopupGridMenu_SaveGridCoord.Text = "Save Grid Coordinates"
        '
        'FieldAttr
        '
        Me.FieldAttr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FieldAttr_Properties, Me.FieldAttr_Refresh, Me.FieldAttr_Lookup, Me.ToolStripSeparator2, Me.FieldAttr_Cut, Me.FieldAttr_Copy, Me.FieldAttr_Paste, Me.ToolStripSeparator3, Me.FieldAttr_Undo})
        Me.FieldAttr.Name = "FieldAttr"
        Me.FieldAttr.Size = New System.Drawing.Size(146, 184)
        '
        'FieldAttr_Properties
        '
        Me.FieldAttr_Properties.Name = "FieldAttr_Properties"
        Me.FieldAttr_Properties.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Properties.Text = "Properties"
        '
        'FieldAttr_Refresh
        '
        Me.FieldAttr_Refresh.Name = "FieldAttr_Refresh"
        Me.FieldAttr_Refresh.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Refresh.Text = "Refresh"
        Me.FieldAttr_Refresh.ToolTipText = "Refresh Drop Down List"
        '
        'FieldAttr_Lookup
        '
        Me.FieldAttr_Lookup.Name = "FieldAttr_Lookup"
        Me.FieldAttr_Lookup.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Lookup.Text = "Lookup"
        Me.FieldAttr_Lookup.ToolTipText = "Show Lookup Form"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(142, 6)
        '
        'FieldAttr_Cut
        '
        Me.FieldAttr_Cut.Name = "FieldAttr_Cut"
        Me.FieldAttr_Cut.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Cut.Text = "Cut"
        Me.FieldAttr_Cut.ToolTipText = "Cut current selection to clipboard"
        '
        'FieldAttr_Copy
        '
        Me.FieldAttr_Copy.Name = "FieldAttr_Copy"
        Me.FieldAttr_Copy.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Copy.Text = "Copy"
        Me.FieldAttr_Copy.ToolTipText = "Copy current selection to clipboard"
        '
        'FieldAttr_Paste
        '
        Me.FieldAttr_Paste.Name = "FieldAttr_Paste"
        Me.FieldAttr_Paste.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Paste.Text = "Paste"
        Me.FieldAttr_Paste.ToolTipText = "Paste clipboard contents into document"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(142, 6)
        '
        'FieldAttr_Undo
        '
        Me.FieldAttr_Undo.Name = "FieldAttr_Undo"
        Me.FieldAttr_Undo.Size = New System.Drawing.Size(145, 24)
        Me.FieldAttr_Undo.Text = "Undo"
        Me.FieldAttr_Undo.ToolTipText = "Undo last action"
        '
        'GridAttr
        '
        Me.GridAttr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridAttr_Add, Me.GridAttr_Replicate, Me.GridAttr_Open, Me.GridAttr_SepAdd, Me.GridAttr_Delete, Me.GridAttr_SepDelete, Me.GridAttr_Print, Me.GridAttr_SepPrint, Me.GridAttr_Properties, Me.GridAttr_SaveGridCoord})
        Me.GridAttr.Name = "GridAttr"
        Me.GridAttr.Size = New System.Drawing.Size(226, 190)
        '
        'GridAttr_Add
        '
        Me.GridAttr_Add.Name = "GridAttr_Add"
        Me.GridAttr_Add.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Add.Text = "Add"
        Me.GridAttr_Add.ToolTipText = "Add a Record"
        '
        'GridAttr_Replicate
        '
        Me.GridAttr_Replicate.Name = "GridAttr_Replicate"
        Me.GridAttr_Replicate.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Replicate.Text = "Copy"
        Me.GridAttr_Replicate.ToolTipText = "Replicate the Current Record."
        '
        'GridAttr_Open
        '
        Me.GridAttr_Open.Name = "GridAttr_Open"
        Me.GridAttr_Open.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Open.Text = "Open"
        Me.GridAttr_Open.ToolTipText = "Open a Record"
        '
        'GridAttr_SepAdd
        '
        Me.GridAttr_SepAdd.Name = "GridAttr_SepAdd"
        Me.GridAttr_SepAdd.Size = New System.Drawing.Size(222, 6)
        '
        'GridAttr_Delete
        '
        Me.GridAttr_Delete.Name = "GridAttr_Delete"
        Me.GridAttr_Delete.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Delete.Text = "Delete"
        Me.GridAttr_Delete.ToolTipText = "Delete Row(s)"
        '
        'GridAttr_SepDelete
        '
        Me.GridAttr_SepDelete.Name = "GridAttr_SepDelete"
        Me.GridAttr_SepDelete.Size = New System.Drawing.Size(222, 6)
        '
        'GridAttr_Print
        '
        Me.GridAttr_Print.Name = "GridAttr_Print"
        Me.GridAttr_Print.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Print.Text = "Print"
        Me.GridAttr_Print.ToolTipText = "Print Grid"
        '
        'GridAttr_SepPrint
        '
        Me.GridAttr_SepPrint.Name = "GridAttr_SepPrint"
        Me.GridAttr_SepPrint.Size = New System.Drawing.Size(222, 6)
        '
        'GridAttr_Properties
        '
        Me.GridAttr_Properties.Name = "GridAttr_Properties"
        Me.GridAttr_Properties.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_Properties.Text = "Properties"
        '
        'GridAttr_SaveGridCoord
        '
        Me.GridAttr_SaveGridCoord.Name = "GridAttr_SaveGridCoord"
        Me.GridAttr_SaveGridCoord.Size = New System.Drawing.Size(225, 24)
        Me.GridAttr_SaveGridCoord.Text = "Save Grid Coordinates"
        Me.GridAttr_SaveGridCoord.ToolTipText = "Save Grid Coordinates"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 23)
        '
        'ctlReference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picSplitter)
        Me.Controls.Add(Me.fraReference)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "ctlReference"
        Me.Size = New System.Drawing.Size(874, 382)
        CType(Me.picSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.tabReference.ResumeLayout(False)
        Me.SWToolBar.ResumeLayout(False)
        Me.SWToolBar.PerformLayout()
        Me.picDetailStatus.ResumeLayout(False)
        Me.picDetailStatus.PerformLayout()
        Me.fraReference.ResumeLayout(False)
        Me.fraReference.PerformLayout()
        Me.picStatus.ResumeLayout(False)
        Me.picStatus.PerformLayout()
        Me.PopupGridMenu.ResumeLayout(False)
        Me.FieldAttr.ResumeLayout(False)
        Me.GridAttr.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
