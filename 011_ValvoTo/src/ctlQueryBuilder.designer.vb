<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlQueryBuilder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlQueryBuilder))
        Me.QBToolBar = New System.Windows.Forms.ToolStrip()
        Me.cmdExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSaveExit = New System.Windows.Forms.ToolStripButton()
        Me.cmdSaveExitSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdNew = New System.Windows.Forms.ToolStripButton()
        Me.cmdNewSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdProperties = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRun = New System.Windows.Forms.ToolStripButton()
        Me.cmdRunSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdFile = New System.Windows.Forms.ToolStripButton()
        Me.cmdFileSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSQL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDisplayUp = New System.Windows.Forms.ToolStripButton()
        Me.cmdDisplayDown = New System.Windows.Forms.ToolStripButton()
        Me.cmdDisplaySep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSortAlpha = New System.Windows.Forms.ToolStripButton()
        Me.cmdSortTab = New System.Windows.Forms.ToolStripButton()
        Me.cmdSortSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdClear = New System.Windows.Forms.ToolStripButton()
        Me.cmdClearSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdHelp = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picMain = New System.Windows.Forms.Panel()
        Me.fraStatus = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.picRight = New System.Windows.Forms.Panel()
        Me.flxWhere = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flxSelect = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picHSplit = New System.Windows.Forms.PictureBox()
        Me.picVSplit = New System.Windows.Forms.PictureBox()
        Me.treeFields = New System.Windows.Forms.TreeView()
        Me.QBToolBar.SuspendLayout()
        Me.picMain.SuspendLayout()
        Me.fraStatus.SuspendLayout()
        Me.picRight.SuspendLayout()
        CType(Me.flxWhere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'QBToolBar
        '
        Me.QBToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdExit, Me.ToolStripSeparator1, Me.cmdSaveExit, Me.cmdSaveExitSep, Me.cmdNew, Me.cmdNewSep, Me.cmdOpen, Me.ToolStripSeparator4, Me.cmdSave, Me.ToolStripSeparator5, Me.cmdProperties, Me.ToolStripSeparator6, Me.cmdDelete, Me.ToolStripSeparator7, Me.cmdRun, Me.cmdRunSep, Me.cmdFile, Me.cmdFileSep, Me.cmdSQL, Me.ToolStripSeparator10, Me.cmdDisplayUp, Me.cmdDisplayDown, Me.cmdDisplaySep, Me.cmdSortAlpha, Me.cmdSortTab, Me.cmdSortSep, Me.cmdClear, Me.cmdClearSep, Me.cmdHelp})
        Me.QBToolBar.Location = New System.Drawing.Point(0, 0)
        Me.QBToolBar.Name = "QBToolBar"
        Me.QBToolBar.Size = New System.Drawing.Size(754, 25)
        Me.QBToolBar.TabIndex = 0
        Me.QBToolBar.Text = "ToolStrip1"
        '
        'cmdExit
        '
        Me.cmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(23, 22)
        Me.cmdExit.Text = "ToolStripButton1"
        Me.cmdExit.ToolTipText = "Close all documents and exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSaveExit
        '
        Me.cmdSaveExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdSaveExit.Image = CType(resources.GetObject("cmdSaveExit.Image"), System.Drawing.Image)
        Me.cmdSaveExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSaveExit.Name = "cmdSaveExit"
        Me.cmdSaveExit.Size = New System.Drawing.Size(62, 22)
        Me.cmdSaveExit.Text = "Apply Filter"
        Me.cmdSaveExit.ToolTipText = "Apply Named Search"
        '
        'cmdSaveExitSep
        '
        Me.cmdSaveExitSep.Name = "cmdSaveExitSep"
        Me.cmdSaveExitSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdNew
        '
        Me.cmdNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(23, 22)
        Me.cmdNew.Text = "ToolStripButton1"
        Me.cmdNew.ToolTipText = "New"
        '
        'cmdNewSep
        '
        Me.cmdNewSep.Name = "cmdNewSep"
        Me.cmdNewSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdOpen
        '
        Me.cmdOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(23, 22)
        Me.cmdOpen.Text = "ToolStripButton1"
        Me.cmdOpen.ToolTipText = "Open"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSave
        '
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 22)
        Me.cmdSave.Text = "ToolStripButton1"
        Me.cmdSave.ToolTipText = "Save"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmdProperties
        '
        Me.cmdProperties.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdProperties.Image = CType(resources.GetObject("cmdProperties.Image"), System.Drawing.Image)
        Me.cmdProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdProperties.Name = "cmdProperties"
        Me.cmdProperties.Size = New System.Drawing.Size(23, 22)
        Me.cmdProperties.Text = "ToolStripButton1"
        Me.cmdProperties.ToolTipText = "Field Properties"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'cmdDelete
        '
        Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(23, 22)
        Me.cmdDelete.Text = "ToolStripButton1"
        Me.cmdDelete.ToolTipText = "Remove Field"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'cmdRun
        '
        Me.cmdRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRun.Image = CType(resources.GetObject("cmdRun.Image"), System.Drawing.Image)
        Me.cmdRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(23, 22)
        Me.cmdRun.Text = "ToolStripButton1"
        Me.cmdRun.ToolTipText = "Run Query"
        '
        'cmdRunSep
        '
        Me.cmdRunSep.Name = "cmdRunSep"
        Me.cmdRunSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdFile
        '
        Me.cmdFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFile.Image = CType(resources.GetObject("cmdFile.Image"), System.Drawing.Image)
        Me.cmdFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(23, 22)
        Me.cmdFile.Text = "ToolStripButton1"
        Me.cmdFile.ToolTipText = "Save to File"
        '
        'cmdFileSep
        '
        Me.cmdFileSep.Name = "cmdFileSep"
        Me.cmdFileSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSQL
        '
        Me.cmdSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdSQL.Image = CType(resources.GetObject("cmdSQL.Image"), System.Drawing.Image)
        Me.cmdSQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSQL.Name = "cmdSQL"
        Me.cmdSQL.Size = New System.Drawing.Size(32, 22)
        Me.cmdSQL.Text = "SQL"
        Me.cmdSQL.ToolTipText = "Generate SQL"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'cmdDisplayUp
        '
        Me.cmdDisplayUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDisplayUp.Image = CType(resources.GetObject("cmdDisplayUp.Image"), System.Drawing.Image)
        Me.cmdDisplayUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDisplayUp.Name = "cmdDisplayUp"
        Me.cmdDisplayUp.Size = New System.Drawing.Size(23, 22)
        Me.cmdDisplayUp.Text = "ToolStripButton1"
        Me.cmdDisplayUp.ToolTipText = "Move Display Field Up"
        '
        'cmdDisplayDown
        '
        Me.cmdDisplayDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDisplayDown.Image = CType(resources.GetObject("cmdDisplayDown.Image"), System.Drawing.Image)
        Me.cmdDisplayDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDisplayDown.Name = "cmdDisplayDown"
        Me.cmdDisplayDown.Size = New System.Drawing.Size(23, 22)
        Me.cmdDisplayDown.Text = "ToolStripButton1"
        Me.cmdDisplayDown.ToolTipText = "Move Display Field Down"
        '
        'cmdDisplaySep
        '
        Me.cmdDisplaySep.Name = "cmdDisplaySep"
        Me.cmdDisplaySep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSortAlpha
        '
        Me.cmdSortAlpha.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSortAlpha.Image = CType(resources.GetObject("cmdSortAlpha.Image"), System.Drawing.Image)
        Me.cmdSortAlpha.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSortAlpha.Name = "cmdSortAlpha"
        Me.cmdSortAlpha.Size = New System.Drawing.Size(23, 22)
        Me.cmdSortAlpha.Text = "ToolStripButton1"
        Me.cmdSortAlpha.ToolTipText = "Sort Fields in Alphabetical Order."
        Me.cmdSortAlpha.Visible = False
        '
        'cmdSortTab
        '
        Me.cmdSortTab.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSortTab.Image = CType(resources.GetObject("cmdSortTab.Image"), System.Drawing.Image)
        Me.cmdSortTab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSortTab.Name = "cmdSortTab"
        Me.cmdSortTab.Size = New System.Drawing.Size(23, 22)
        Me.cmdSortTab.Text = "ToolStripButton1"
        Me.cmdSortTab.ToolTipText = "Sort Fields in order of appearance on the screen."
        Me.cmdSortTab.Visible = False
        '
        'cmdSortSep
        '
        Me.cmdSortSep.Name = "cmdSortSep"
        Me.cmdSortSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdClear
        '
        Me.cmdClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdClear.Image = CType(resources.GetObject("cmdClear.Image"), System.Drawing.Image)
        Me.cmdClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(60, 22)
        Me.cmdClear.Text = "Clear Filter"
        '
        'cmdClearSep
        '
        Me.cmdClearSep.Name = "cmdClearSep"
        Me.cmdClearSep.Size = New System.Drawing.Size(6, 25)
        '
        'cmdHelp
        '
        Me.cmdHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(23, 22)
        Me.cmdHelp.Text = "ToolStripButton1"
        Me.cmdHelp.ToolTipText = "Help"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Column3"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column4"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'picMain
        '
        Me.picMain.Controls.Add(Me.fraStatus)
        Me.picMain.Controls.Add(Me.picRight)
        Me.picMain.Controls.Add(Me.picVSplit)
        Me.picMain.Controls.Add(Me.treeFields)
        Me.picMain.Location = New System.Drawing.Point(3, 28)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(723, 373)
        Me.picMain.TabIndex = 11
        '
        'fraStatus
        '
        Me.fraStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fraStatus.Controls.Add(Me.lblStatus)
        Me.fraStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStatus.ForeColor = System.Drawing.Color.Red
        Me.fraStatus.Location = New System.Drawing.Point(178, 141)
        Me.fraStatus.Name = "fraStatus"
        Me.fraStatus.Size = New System.Drawing.Size(201, 24)
        Me.fraStatus.TabIndex = 15
        Me.fraStatus.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(191, 19)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRight
        '
        Me.picRight.Controls.Add(Me.flxWhere)
        Me.picRight.Controls.Add(Me.flxSelect)
        Me.picRight.Controls.Add(Me.picHSplit)
        Me.picRight.Location = New System.Drawing.Point(248, 24)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(449, 349)
        Me.picRight.TabIndex = 13
        '
        'flxWhere
        '
        Me.flxWhere.AllowDrop = True
        Me.flxWhere.AllowUserToAddRows = False
        Me.flxWhere.AllowUserToDeleteRows = False
        Me.flxWhere.AllowUserToOrderColumns = True
        Me.flxWhere.AllowUserToResizeRows = False
        Me.flxWhere.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxWhere.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxWhere.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.flxWhere.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxWhere.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxWhere.Location = New System.Drawing.Point(3, 181)
        Me.flxWhere.MultiSelect = False
        Me.flxWhere.Name = "flxWhere"
        Me.flxWhere.RowHeadersWidth = 25
        Me.flxWhere.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxWhere.Size = New System.Drawing.Size(421, 164)
        Me.flxWhere.TabIndex = 12
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column3"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column4"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'flxSelect
        '
        Me.flxSelect.AllowDrop = True
        Me.flxSelect.AllowUserToAddRows = False
        Me.flxSelect.AllowUserToDeleteRows = False
        Me.flxSelect.AllowUserToOrderColumns = True
        Me.flxSelect.AllowUserToResizeRows = False
        Me.flxSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxSelect.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxSelect.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.flxSelect.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxSelect.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxSelect.Location = New System.Drawing.Point(0, 0)
        Me.flxSelect.MultiSelect = False
        Me.flxSelect.Name = "flxSelect"
        Me.flxSelect.RowHeadersWidth = 25
        Me.flxSelect.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxSelect.Size = New System.Drawing.Size(421, 164)
        Me.flxSelect.TabIndex = 11
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'picHSplit
        '
        Me.picHSplit.BackColor = System.Drawing.Color.Black
        Me.picHSplit.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.picHSplit.Location = New System.Drawing.Point(39, 173)
        Me.picHSplit.Name = "picHSplit"
        Me.picHSplit.Size = New System.Drawing.Size(371, 2)
        Me.picHSplit.TabIndex = 10
        Me.picHSplit.TabStop = False
        '
        'picVSplit
        '
        Me.picVSplit.BackColor = System.Drawing.Color.Black
        Me.picVSplit.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.picVSplit.Location = New System.Drawing.Point(240, -1)
        Me.picVSplit.Name = "picVSplit"
        Me.picVSplit.Size = New System.Drawing.Size(2, 374)
        Me.picVSplit.TabIndex = 12
        Me.picVSplit.TabStop = False
        '
        'treeFields
        '
        Me.treeFields.AllowDrop = True
        Me.treeFields.Location = New System.Drawing.Point(26, 24)
        Me.treeFields.Name = "treeFields"
        Me.treeFields.ShowNodeToolTips = True
        Me.treeFields.Size = New System.Drawing.Size(208, 339)
        Me.treeFields.TabIndex = 11
        '
        'ctlQueryBuilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picMain)
        Me.Controls.Add(Me.QBToolBar)
        Me.Name = "ctlQueryBuilder"
        Me.Size = New System.Drawing.Size(754, 441)
        Me.QBToolBar.ResumeLayout(False)
        Me.QBToolBar.PerformLayout()
        Me.picMain.ResumeLayout(False)
        Me.fraStatus.ResumeLayout(False)
        Me.picRight.ResumeLayout(False)
        CType(Me.flxWhere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QBToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSaveExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSaveExitSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdNewSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdProperties As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRunSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdFileSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSQL As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdDisplayUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDisplayDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDisplaySep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSortAlpha As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSortTab As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSortSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClearSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents picMain As System.Windows.Forms.Panel
    Friend WithEvents picRight As System.Windows.Forms.Panel
    Friend WithEvents flxWhere As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flxSelect As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents picHSplit As System.Windows.Forms.PictureBox
    Friend WithEvents picVSplit As System.Windows.Forms.PictureBox
    Friend WithEvents treeFields As System.Windows.Forms.TreeView
    Friend WithEvents fraStatus As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label

End Class
