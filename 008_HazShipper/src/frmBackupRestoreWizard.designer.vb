Partial Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Private Const dbChar As Integer = 18
    Private Const dbText As Integer = 10
    Private Const dbMemo As Integer = 12
    Private Const dbDecimal As Integer = 20
    Private Const dbFloat As Integer = 21
    Private Const dbNumeric As Integer = 19
    Private Const dbTime As Integer = 22
    Private Const dbLongBinary As Integer = 11
    Private Const dbVarBinary As Integer = 17
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupRestoreWizard))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkCompany = New System.Windows.Forms.CheckBox()
        Me.chkCustomers = New System.Windows.Forms.CheckBox()
        Me.chkTemplates = New System.Windows.Forms.CheckBox()
        Me.chkBasic = New System.Windows.Forms.CheckBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.optRestore = New System.Windows.Forms.RadioButton()
        Me.optBackup = New System.Windows.Forms.RadioButton()
        Me.chkBackupTemplatesOnly = New System.Windows.Forms.CheckBox()
        Me.cmdSelectBackupFile = New System.Windows.Forms.Button()
        Me.cmdSelectRestoreFile = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.img16BitColor = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdImportTemplates = New System.Windows.Forms.Button()
        Me.chkImportTemplates = New System.Windows.Forms.CheckBox()
        Me.chkKeepDuplicates = New System.Windows.Forms.CheckBox()
        CType(Me.img16BitColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCompany
        '
        Me.chkCompany.BackColor = System.Drawing.SystemColors.Window
        Me.chkCompany.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCompany.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompany.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkCompany.Location = New System.Drawing.Point(295, 205)
        Me.chkCompany.Margin = New System.Windows.Forms.Padding(0)
        Me.chkCompany.Name = "chkCompany"
        Me.chkCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCompany.Size = New System.Drawing.Size(241, 22)
        Me.chkCompany.TabIndex = 3
        Me.chkCompany.Text = "Company Information"
        Me.ToolTip1.SetToolTip(Me.chkCompany, "Restore all Templates")
        Me.chkCompany.UseVisualStyleBackColor = False
        Me.chkCompany.Visible = False
        '
        'chkCustomers
        '
        Me.chkCustomers.BackColor = System.Drawing.SystemColors.Window
        Me.chkCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCustomers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCustomers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkCustomers.Location = New System.Drawing.Point(295, 145)
        Me.chkCustomers.Margin = New System.Windows.Forms.Padding(0)
        Me.chkCustomers.Name = "chkCustomers"
        Me.chkCustomers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCustomers.Size = New System.Drawing.Size(211, 20)
        Me.chkCustomers.TabIndex = 14
        Me.chkCustomers.Text = "Customers"
        Me.ToolTip1.SetToolTip(Me.chkCustomers, "Restore all Customers.")
        Me.chkCustomers.UseVisualStyleBackColor = False
        Me.chkCustomers.Visible = False
        '
        'chkTemplates
        '
        Me.chkTemplates.BackColor = System.Drawing.SystemColors.Window
        Me.chkTemplates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTemplates.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTemplates.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkTemplates.Location = New System.Drawing.Point(295, 165)
        Me.chkTemplates.Margin = New System.Windows.Forms.Padding(0)
        Me.chkTemplates.Name = "chkTemplates"
        Me.chkTemplates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTemplates.Size = New System.Drawing.Size(241, 21)
        Me.chkTemplates.TabIndex = 15
        Me.chkTemplates.Text = "Templates"
        Me.ToolTip1.SetToolTip(Me.chkTemplates, "Restore all Templates")
        Me.chkTemplates.UseVisualStyleBackColor = False
        Me.chkTemplates.Visible = False
        '
        'chkBasic
        '
        Me.chkBasic.BackColor = System.Drawing.SystemColors.Window
        Me.chkBasic.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBasic.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBasic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkBasic.Location = New System.Drawing.Point(295, 185)
        Me.chkBasic.Margin = New System.Windows.Forms.Padding(0)
        Me.chkBasic.Name = "chkBasic"
        Me.chkBasic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBasic.Size = New System.Drawing.Size(386, 20)
        Me.chkBasic.TabIndex = 6
        Me.chkBasic.Text = "Basic Info (Inner && Outer Packaging, etc..)"
        Me.ToolTip1.SetToolTip(Me.chkBasic, "Restore Technical Names/Inner Packaging/Outer Packaging/Employees.")
        Me.chkBasic.UseVisualStyleBackColor = False
        Me.chkBasic.Visible = False
        '
        'chkAll
        '
        Me.chkAll.BackColor = System.Drawing.SystemColors.Window
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAll.Location = New System.Drawing.Point(295, 128)
        Me.chkAll.Margin = New System.Windows.Forms.Padding(0)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAll.Size = New System.Drawing.Size(386, 20)
        Me.chkAll.TabIndex = 13
        Me.chkAll.Text = "All  (Customers, Templates, Shipments, Basic)"
        Me.ToolTip1.SetToolTip(Me.chkAll, "Restore all information.")
        Me.chkAll.UseVisualStyleBackColor = False
        Me.chkAll.Visible = False
        '
        'optRestore
        '
        Me.optRestore.BackColor = System.Drawing.SystemColors.Window
        Me.optRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRestore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRestore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.optRestore.Location = New System.Drawing.Point(280, 160)
        Me.optRestore.Margin = New System.Windows.Forms.Padding(0)
        Me.optRestore.Name = "optRestore"
        Me.optRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRestore.Size = New System.Drawing.Size(121, 20)
        Me.optRestore.TabIndex = 8
        Me.optRestore.TabStop = True
        Me.optRestore.Text = "<Restore>"
        Me.ToolTip1.SetToolTip(Me.optRestore, "Restore Templates and/or Customers.")
        Me.optRestore.UseVisualStyleBackColor = False
        '
        'optBackup
        '
        Me.optBackup.BackColor = System.Drawing.SystemColors.Window
        Me.optBackup.Checked = True
        Me.optBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBackup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBackup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.optBackup.Location = New System.Drawing.Point(280, 110)
        Me.optBackup.Margin = New System.Windows.Forms.Padding(0)
        Me.optBackup.Name = "optBackup"
        Me.optBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBackup.Size = New System.Drawing.Size(121, 20)
        Me.optBackup.TabIndex = 7
        Me.optBackup.TabStop = True
        Me.optBackup.Text = "<Backup>"
        Me.ToolTip1.SetToolTip(Me.optBackup, "Backup Templates and/or Customers.")
        Me.optBackup.UseVisualStyleBackColor = False
        '
        'chkBackupTemplatesOnly
        '
        Me.chkBackupTemplatesOnly.BackColor = System.Drawing.SystemColors.Window
        Me.chkBackupTemplatesOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackupTemplatesOnly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackupTemplatesOnly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkBackupTemplatesOnly.Location = New System.Drawing.Point(210, 434)
        Me.chkBackupTemplatesOnly.Margin = New System.Windows.Forms.Padding(0)
        Me.chkBackupTemplatesOnly.Name = "chkBackupTemplatesOnly"
        Me.chkBackupTemplatesOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBackupTemplatesOnly.Size = New System.Drawing.Size(198, 21)
        Me.chkBackupTemplatesOnly.TabIndex = 19
        Me.chkBackupTemplatesOnly.Text = "Backup Templates Only"
        Me.ToolTip1.SetToolTip(Me.chkBackupTemplatesOnly, "Restore all Templates")
        Me.chkBackupTemplatesOnly.UseVisualStyleBackColor = False
        Me.chkBackupTemplatesOnly.Visible = False
        '
        'cmdSelectBackupFile
        '
        Me.cmdSelectBackupFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectBackupFile.Location = New System.Drawing.Point(275, 320)
        Me.cmdSelectBackupFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSelectBackupFile.Name = "cmdSelectBackupFile"
        Me.cmdSelectBackupFile.Size = New System.Drawing.Size(171, 31)
        Me.cmdSelectBackupFile.TabIndex = 11
        Me.cmdSelectBackupFile.Text = "Select Backup Directory"
        Me.cmdSelectBackupFile.UseVisualStyleBackColor = False
        Me.cmdSelectBackupFile.Visible = False
        '
        'cmdSelectRestoreFile
        '
        Me.cmdSelectRestoreFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectRestoreFile.Location = New System.Drawing.Point(275, 320)
        Me.cmdSelectRestoreFile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSelectRestoreFile.Name = "cmdSelectRestoreFile"
        Me.cmdSelectRestoreFile.Size = New System.Drawing.Size(171, 31)
        Me.cmdSelectRestoreFile.TabIndex = 10
        Me.cmdSelectRestoreFile.Text = "Select File to Restore"
        Me.cmdSelectRestoreFile.UseVisualStyleBackColor = False
        Me.cmdSelectRestoreFile.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Location = New System.Drawing.Point(570, 405)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(91, 31)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Location = New System.Drawing.Point(455, 405)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(91, 31)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Next >"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBack.Location = New System.Drawing.Point(365, 405)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(91, 31)
        Me.cmdBack.TabIndex = 1
        Me.cmdBack.Text = "< Back"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'lblProgress
        '
        Me.lblProgress.BackColor = System.Drawing.SystemColors.Window
        Me.lblProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProgress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.Red
        Me.lblProgress.Location = New System.Drawing.Point(275, 360)
        Me.lblProgress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgress.Size = New System.Drawing.Size(406, 21)
        Me.lblProgress.TabIndex = 12
        Me.lblProgress.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.SystemColors.Window
        Me.lblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFileName.Location = New System.Drawing.Point(275, 360)
        Me.lblFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileName.Size = New System.Drawing.Size(406, 21)
        Me.lblFileName.TabIndex = 9
        Me.lblFileName.Visible = False
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.SystemColors.Window
        Me.lblText.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblText.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblText.Location = New System.Drawing.Point(280, 80)
        Me.lblText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblText.Size = New System.Drawing.Size(401, 301)
        Me.lblText.TabIndex = 5
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Window
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.Location = New System.Drawing.Point(305, 10)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(356, 61)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "Welcome to the Haz-Shipper Backup/Restore Wizard"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'img16BitColor
        '
        Me.img16BitColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.img16BitColor.Image = CType(resources.GetObject("img16BitColor.Image"), System.Drawing.Image)
        Me.img16BitColor.Location = New System.Drawing.Point(0, 0)
        Me.img16BitColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.img16BitColor.Name = "img16BitColor"
        Me.img16BitColor.Size = New System.Drawing.Size(255, 395)
        Me.img16BitColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img16BitColor.TabIndex = 16
        Me.img16BitColor.TabStop = False
        '
        'cmdImportTemplates
        '
        Me.cmdImportTemplates.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImportTemplates.Location = New System.Drawing.Point(22, 410)
        Me.cmdImportTemplates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdImportTemplates.Name = "cmdImportTemplates"
        Me.cmdImportTemplates.Size = New System.Drawing.Size(171, 31)
        Me.cmdImportTemplates.TabIndex = 17
        Me.cmdImportTemplates.Text = "Import Templates"
        Me.cmdImportTemplates.UseVisualStyleBackColor = False
        '
        'chkImportTemplates
        '
        Me.chkImportTemplates.AutoSize = True
        Me.chkImportTemplates.Location = New System.Drawing.Point(210, 409)
        Me.chkImportTemplates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkImportTemplates.Name = "chkImportTemplates"
        Me.chkImportTemplates.Size = New System.Drawing.Size(137, 20)
        Me.chkImportTemplates.TabIndex = 18
        Me.chkImportTemplates.Text = "Import Templates"
        Me.chkImportTemplates.UseVisualStyleBackColor = True
        '
        'chkKeepDuplicates
        '
        Me.chkKeepDuplicates.BackColor = System.Drawing.SystemColors.Window
        Me.chkKeepDuplicates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkKeepDuplicates.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKeepDuplicates.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkKeepDuplicates.Location = New System.Drawing.Point(396, 434)
        Me.chkKeepDuplicates.Margin = New System.Windows.Forms.Padding(0)
        Me.chkKeepDuplicates.Name = "chkKeepDuplicates"
        Me.chkKeepDuplicates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkKeepDuplicates.Size = New System.Drawing.Size(285, 21)
        Me.chkKeepDuplicates.TabIndex = 20
        Me.chkKeepDuplicates.Text = "Keep duplicate customers/templates"
        Me.chkKeepDuplicates.UseVisualStyleBackColor = False
        Me.chkKeepDuplicates.Visible = False
        '
        'frmBackupRestoreWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(695, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkKeepDuplicates)
        Me.Controls.Add(Me.chkImportTemplates)
        Me.Controls.Add(Me.cmdImportTemplates)
        Me.Controls.Add(Me.chkCompany)
        Me.Controls.Add(Me.chkCustomers)
        Me.Controls.Add(Me.chkTemplates)
        Me.Controls.Add(Me.chkBasic)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.cmdSelectBackupFile)
        Me.Controls.Add(Me.cmdSelectRestoreFile)
        Me.Controls.Add(Me.optRestore)
        Me.Controls.Add(Me.optBackup)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.img16BitColor)
        Me.Controls.Add(Me.chkBackupTemplatesOnly)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(582, 264)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmBackupRestoreWizard"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Backup / Restore Wizard"
        CType(Me.img16BitColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkCompany As System.Windows.Forms.CheckBox
    Public WithEvents chkCustomers As System.Windows.Forms.CheckBox
    Public WithEvents chkTemplates As System.Windows.Forms.CheckBox
    Public WithEvents chkBasic As System.Windows.Forms.CheckBox
    Public WithEvents chkAll As System.Windows.Forms.CheckBox
    Public WithEvents cmdSelectBackupFile As System.Windows.Forms.Button
    Public WithEvents cmdSelectRestoreFile As System.Windows.Forms.Button
    Public WithEvents optRestore As System.Windows.Forms.RadioButton
    Public WithEvents optBackup As System.Windows.Forms.RadioButton
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents lblProgress As System.Windows.Forms.Label
    Public WithEvents lblFileName As System.Windows.Forms.Label
    Public WithEvents lblText As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents img16BitColor As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents cmdImportTemplates As System.Windows.Forms.Button
    Friend WithEvents chkImportTemplates As System.Windows.Forms.CheckBox
    Public WithEvents chkBackupTemplatesOnly As System.Windows.Forms.CheckBox
    Public WithEvents chkKeepDuplicates As System.Windows.Forms.CheckBox
#End Region
End Class
