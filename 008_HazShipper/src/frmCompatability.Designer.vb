<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompatability
#Region "Windows Form Designer generated code "
	Public Sub New()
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
    Public WithEvents optAir As System.Windows.Forms.RadioButton
    Public WithEvents optGround As System.Windows.Forms.RadioButton
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents optVessel As System.Windows.Forms.RadioButton
    Public WithEvents optRail As System.Windows.Forms.RadioButton
    Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents flxGrid As System.Windows.Forms.DataGridView
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompatability))
        Me.optAir = New System.Windows.Forms.RadioButton()
        Me.optGround = New System.Windows.Forms.RadioButton()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.optVessel = New System.Windows.Forms.RadioButton()
        Me.optRail = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.flxGrid = New System.Windows.Forms.DataGridView()
        CType(Me.flxGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optAir
        '
        Me.optAir.BackColor = System.Drawing.SystemColors.Control
        Me.optAir.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAir.Location = New System.Drawing.Point(214, 10)
        Me.optAir.Name = "optAir"
        Me.optAir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAir.Size = New System.Drawing.Size(49, 18)
        Me.optAir.TabIndex = 9
        Me.optAir.TabStop = True
        Me.optAir.Text = "Air"
        Me.optAir.UseVisualStyleBackColor = False
        '
        'optGround
        '
        Me.optGround.BackColor = System.Drawing.SystemColors.Control
        Me.optGround.Checked = True
        Me.optGround.Cursor = System.Windows.Forms.Cursors.Default
        Me.optGround.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGround.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGround.Location = New System.Drawing.Point(138, 10)
        Me.optGround.Name = "optGround"
        Me.optGround.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optGround.Size = New System.Drawing.Size(69, 18)
        Me.optGround.TabIndex = 8
        Me.optGround.TabStop = True
        Me.optGround.Text = "Ground"
        Me.optGround.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(170, 370)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 13
        Me.cmdSave.Text = "Save"
        '
        'optVessel
        '
        Me.optVessel.BackColor = System.Drawing.SystemColors.Control
        Me.optVessel.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVessel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVessel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVessel.Location = New System.Drawing.Point(346, 10)
        Me.optVessel.Name = "optVessel"
        Me.optVessel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVessel.Size = New System.Drawing.Size(69, 18)
        Me.optVessel.TabIndex = 11
        Me.optVessel.TabStop = True
        Me.optVessel.Text = "Vessel"
        Me.optVessel.UseVisualStyleBackColor = False
        '
        'optRail
        '
        Me.optRail.BackColor = System.Drawing.SystemColors.Control
        Me.optRail.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRail.Location = New System.Drawing.Point(286, 10)
        Me.optRail.Name = "optRail"
        Me.optRail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRail.Size = New System.Drawing.Size(49, 18)
        Me.optRail.TabIndex = 10
        Me.optRail.TabStop = True
        Me.optRail.Text = "Rail"
        Me.optRail.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(294, 370)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(14, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(105, 13)
        Me.lblTitle.TabIndex = 14
        Me.lblTitle.Text = "Transport Type"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'flxGrid
        '
        Me.flxGrid.AllowUserToAddRows = False
        Me.flxGrid.AllowUserToDeleteRows = False
        Me.flxGrid.AllowUserToResizeColumns = False
        Me.flxGrid.AllowUserToResizeRows = False
        Me.flxGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.flxGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxGrid.GridColor = System.Drawing.SystemColors.ButtonFace
        Me.flxGrid.Location = New System.Drawing.Point(5, 34)
        Me.flxGrid.MultiSelect = False
        Me.flxGrid.Name = "flxGrid"
        Me.flxGrid.RowHeadersWidth = 50
        Me.flxGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flxGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.flxGrid.Size = New System.Drawing.Size(598, 306)
        Me.flxGrid.TabIndex = 15
        '
        'frmCompatability
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(609, 404)
        Me.Controls.Add(Me.flxGrid)
        Me.Controls.Add(Me.optAir)
        Me.Controls.Add(Me.optGround)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.optVessel)
        Me.Controls.Add(Me.optRail)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCompatability"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Compatiblity"
        CType(Me.flxGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
