<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSProvisions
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSProvisions))
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdExpand = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.lblDblClick = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.grdSProvisions = New System.Windows.Forms.DataGridView()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.grdSProvisions, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(8, 274)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
		Me.cmdHelp.TabIndex = 10
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
		'
		'cmdExpand
		'
		Me.cmdExpand.Location = New System.Drawing.Point(100, 274)
		Me.cmdExpand.Name = "cmdExpand"
		Me.cmdExpand.Size = New System.Drawing.Size(81, 25)
		Me.cmdExpand.TabIndex = 7
		Me.cmdExpand.Text = "Expand"
		Me.ToolTip1.SetToolTip(Me.cmdExpand, "Expand the selected special provision to view the full detail.")
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(284, 274)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancel.TabIndex = 9
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Dicard any selected special provisions and return to the main shipments screen.")
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(192, 274)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(81, 25)
		Me.cmdOK.TabIndex = 8
		Me.cmdOK.Text = "OK"
		Me.ToolTip1.SetToolTip(Me.cmdOK, "Apply the special provisions that have been selected and return to the main shipm" & _
		"ents screen.")
		'
		'lblDblClick
		'
		Me.lblDblClick.BackColor = System.Drawing.SystemColors.Control
		Me.lblDblClick.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDblClick.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDblClick.ForeColor = System.Drawing.Color.Red
		Me.lblDblClick.Location = New System.Drawing.Point(91, 38)
		Me.lblDblClick.Name = "lblDblClick"
		Me.lblDblClick.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDblClick.Size = New System.Drawing.Size(317, 13)
		Me.lblDblClick.TabIndex = 12
		Me.lblDblClick.Text = "Double-Click to Select"
		Me.lblDblClick.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(143, 10)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(225, 21)
		Me.lblTitle.TabIndex = 11
		Me.lblTitle.Text = "Select Special Provisions"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'grdSProvisions
		'
		Me.grdSProvisions.AllowUserToAddRows = False
		Me.grdSProvisions.AllowUserToDeleteRows = False
		Me.grdSProvisions.AllowUserToResizeColumns = False
		Me.grdSProvisions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.grdSProvisions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdSProvisions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.grdSProvisions.GridColor = System.Drawing.SystemColors.ButtonFace
		Me.grdSProvisions.Location = New System.Drawing.Point(8, 54)
		Me.grdSProvisions.MultiSelect = False
		Me.grdSProvisions.Name = "grdSProvisions"
		Me.grdSProvisions.RowHeadersWidth = 10
		Me.grdSProvisions.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.grdSProvisions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdSProvisions.Size = New System.Drawing.Size(469, 214)
		Me.grdSProvisions.TabIndex = 16
		Me.ToolTip1.SetToolTip(Me.grdSProvisions, "Double-Click to select any special provisions that apply to this shipment.")
		'
		'frmSProvisions
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(487, 309)
		Me.Controls.Add(Me.grdSProvisions)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdExpand)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.lblDblClick)
		Me.Controls.Add(Me.lblTitle)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSProvisions"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Special Provison"
		Me.ToolTip1.SetToolTip(Me, "Select any special provisions that may apply to this shipment.")
		CType(Me.grdSProvisions, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdExpand As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblDblClick As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdSProvisions As System.Windows.Forms.DataGridView
#End Region
End Class
