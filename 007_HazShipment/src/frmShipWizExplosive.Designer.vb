<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizExplosive
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizExplosive))
		Me.lblMaterial = New System.Windows.Forms.Label()
		Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
		Me.lblUNNum = New System.Windows.Forms.Label()
		Me.lblCustomerID = New System.Windows.Forms.Label()
		Me.lblModeDesc = New System.Windows.Forms.Label()
		Me._lblLabel_4 = New System.Windows.Forms.Label()
		Me._lblLabel_5 = New System.Windows.Forms.Label()
		Me.lblRQ = New System.Windows.Forms.Label()
		Me._lblLabel_6 = New System.Windows.Forms.Label()
		Me._lblLabel_7 = New System.Windows.Forms.Label()
		Me.lblClass = New System.Windows.Forms.Label()
		Me.lblPkGroup = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtPacking = New System.Windows.Forms.RichTextBox()
		Me.txtOuterRec = New System.Windows.Forms.RichTextBox()
		Me.txtInnerRec = New System.Windows.Forms.RichTextBox()
		Me.txtIntermediate = New System.Windows.Forms.RichTextBox()
		Me._lblLabel_1 = New System.Windows.Forms.Label()
		Me._lblLabel_3 = New System.Windows.Forms.Label()
		Me._lblLabel_2 = New System.Windows.Forms.Label()
		Me._lblLabel_0 = New System.Windows.Forms.Label()
		Me.lblDetailStatus = New System.Windows.Forms.Label()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.cmdBack = New System.Windows.Forms.Button()
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.lstPackMethod = New System.Windows.Forms.ListBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me._fraPanel_2.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblMaterial
		'
		Me.lblMaterial.BackColor = System.Drawing.SystemColors.Control
		Me.lblMaterial.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMaterial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMaterial.Location = New System.Drawing.Point(28, 12)
		Me.lblMaterial.Name = "lblMaterial"
		Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMaterial.Size = New System.Drawing.Size(181, 13)
		Me.lblMaterial.TabIndex = 18
		Me.lblMaterial.Text = "Material Name"
		'
		'_fraPanel_2
		'
		Me._fraPanel_2.Controls.Add(Me.lblMaterial)
		Me._fraPanel_2.Controls.Add(Me.lblUNNum)
		Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
		Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
		Me._fraPanel_2.Controls.Add(Me._lblLabel_4)
		Me._fraPanel_2.Controls.Add(Me._lblLabel_5)
		Me._fraPanel_2.Controls.Add(Me.lblRQ)
		Me._fraPanel_2.Controls.Add(Me._lblLabel_6)
		Me._fraPanel_2.Controls.Add(Me._lblLabel_7)
		Me._fraPanel_2.Controls.Add(Me.lblClass)
		Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
		Me._fraPanel_2.Location = New System.Drawing.Point(2, -4)
		Me._fraPanel_2.Name = "_fraPanel_2"
		Me._fraPanel_2.Size = New System.Drawing.Size(511, 42)
		Me._fraPanel_2.TabIndex = 33
		Me._fraPanel_2.TabStop = False
		'
		'lblUNNum
		'
		Me.lblUNNum.BackColor = System.Drawing.SystemColors.Control
		Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUNNum.Location = New System.Drawing.Point(380, 12)
		Me.lblUNNum.Name = "lblUNNum"
		Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUNNum.Size = New System.Drawing.Size(49, 13)
		Me.lblUNNum.TabIndex = 17
		Me.lblUNNum.Text = "UN1090"
		'
		'lblCustomerID
		'
		Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
		Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustomerID.Location = New System.Drawing.Point(60, 25)
		Me.lblCustomerID.Name = "lblCustomerID"
		Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustomerID.Size = New System.Drawing.Size(65, 13)
		Me.lblCustomerID.TabIndex = 16
		Me.lblCustomerID.Text = "Customer"
		'
		'lblModeDesc
		'
		Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
		Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModeDesc.Location = New System.Drawing.Point(172, 25)
		Me.lblModeDesc.Name = "lblModeDesc"
		Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModeDesc.Size = New System.Drawing.Size(189, 13)
		Me.lblModeDesc.TabIndex = 15
		Me.lblModeDesc.Text = "Mode Description"
		'
		'_lblLabel_4
		'
		Me._lblLabel_4.AutoSize = True
		Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_4.Location = New System.Drawing.Point(3, 24)
		Me._lblLabel_4.Name = "_lblLabel_4"
		Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_4.Size = New System.Drawing.Size(55, 14)
		Me._lblLabel_4.TabIndex = 14
		Me._lblLabel_4.Text = "Customer"
		Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_5
		'
		Me._lblLabel_5.AutoSize = True
		Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_5.Location = New System.Drawing.Point(132, 24)
		Me._lblLabel_5.Name = "_lblLabel_5"
		Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_5.Size = New System.Drawing.Size(34, 14)
		Me._lblLabel_5.TabIndex = 13
		Me._lblLabel_5.Text = "Mode"
		Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblRQ
		'
		Me.lblRQ.AutoSize = True
		Me.lblRQ.BackColor = System.Drawing.SystemColors.Control
		Me.lblRQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRQ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRQ.ForeColor = System.Drawing.Color.Red
		Me.lblRQ.Location = New System.Drawing.Point(4, 12)
		Me.lblRQ.Name = "lblRQ"
		Me.lblRQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRQ.Size = New System.Drawing.Size(22, 14)
		Me.lblRQ.TabIndex = 12
		Me.lblRQ.Text = "RQ"
		Me.lblRQ.Visible = False
		'
		'_lblLabel_6
		'
		Me._lblLabel_6.AutoSize = True
		Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_6.Location = New System.Drawing.Point(212, 12)
		Me._lblLabel_6.Name = "_lblLabel_6"
		Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_6.Size = New System.Drawing.Size(36, 14)
		Me._lblLabel_6.TabIndex = 11
		Me._lblLabel_6.Text = "Class"
		Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_7
		'
		Me._lblLabel_7.AutoSize = True
		Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_7.Location = New System.Drawing.Point(432, 12)
		Me._lblLabel_7.Name = "_lblLabel_7"
		Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_7.Size = New System.Drawing.Size(23, 14)
		Me._lblLabel_7.TabIndex = 10
		Me._lblLabel_7.Text = "PG"
		Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblClass
		'
		Me.lblClass.BackColor = System.Drawing.SystemColors.Control
		Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblClass.ForeColor = System.Drawing.Color.Red
		Me.lblClass.Location = New System.Drawing.Point(248, 12)
		Me.lblClass.Name = "lblClass"
		Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblClass.Size = New System.Drawing.Size(81, 13)
		Me.lblClass.TabIndex = 9
		Me.lblClass.Text = "2.22/2.22/2.22"
		'
		'lblPkGroup
		'
		Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
		Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
		Me.lblPkGroup.Location = New System.Drawing.Point(456, 12)
		Me.lblPkGroup.Name = "lblPkGroup"
		Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPkGroup.Size = New System.Drawing.Size(15, 13)
		Me.lblPkGroup.TabIndex = 6
		Me.lblPkGroup.Text = "III"
		'
		'txtPacking
		'
		Me.txtPacking.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPacking.Location = New System.Drawing.Point(69, 81)
		Me.txtPacking.Name = "txtPacking"
		Me.txtPacking.ReadOnly = True
		Me.txtPacking.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.txtPacking.Size = New System.Drawing.Size(441, 67)
		Me.txtPacking.TabIndex = 2
		Me.txtPacking.Tag = "2"
		Me.txtPacking.Text = "RichTextBox1"
		Me.ToolTip1.SetToolTip(Me.txtPacking, "The packing method prescribed for explosives in the Explosives Table of paragraph" & _
        " (b) of 173.62.")
		'
		'txtOuterRec
		'
		Me.txtOuterRec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOuterRec.Location = New System.Drawing.Point(69, 245)
		Me.txtOuterRec.Name = "txtOuterRec"
		Me.txtOuterRec.ReadOnly = True
		Me.txtOuterRec.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.txtOuterRec.Size = New System.Drawing.Size(441, 67)
		Me.txtOuterRec.TabIndex = 5
		Me.txtOuterRec.Tag = "5"
		Me.txtOuterRec.Text = "RichTextBox2"
		Me.ToolTip1.SetToolTip(Me.txtOuterRec, resources.GetString("txtOuterRec.ToolTip"))
		'
		'txtInnerRec
		'
		Me.txtInnerRec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInnerRec.Location = New System.Drawing.Point(69, 165)
		Me.txtInnerRec.Name = "txtInnerRec"
		Me.txtInnerRec.ReadOnly = True
		Me.txtInnerRec.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.txtInnerRec.Size = New System.Drawing.Size(219, 63)
		Me.txtInnerRec.TabIndex = 3
		Me.txtInnerRec.Tag = "3"
		Me.txtInnerRec.Text = "RichTextBox3"
		Me.ToolTip1.SetToolTip(Me.txtInnerRec, resources.GetString("txtInnerRec.ToolTip"))
		'
		'txtIntermediate
		'
		Me.txtIntermediate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIntermediate.Location = New System.Drawing.Point(292, 165)
		Me.txtIntermediate.Name = "txtIntermediate"
		Me.txtIntermediate.ReadOnly = True
		Me.txtIntermediate.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.txtIntermediate.Size = New System.Drawing.Size(219, 63)
		Me.txtIntermediate.TabIndex = 4
		Me.txtIntermediate.Tag = "4"
		Me.txtIntermediate.Text = "RichTextBox4"
		Me.ToolTip1.SetToolTip(Me.txtIntermediate, resources.GetString("txtIntermediate.ToolTip"))
		'
		'_lblLabel_1
		'
		Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_1.Location = New System.Drawing.Point(70, 149)
		Me._lblLabel_1.Name = "_lblLabel_1"
		Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_1.Size = New System.Drawing.Size(49, 13)
		Me._lblLabel_1.TabIndex = 37
		Me._lblLabel_1.Tag = "3"
		Me._lblLabel_1.Text = "Inner"
		Me.ToolTip1.SetToolTip(Me._lblLabel_1, "Inner Packaging Instructions.")
		'
		'_lblLabel_3
		'
		Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_3.Location = New System.Drawing.Point(70, 229)
		Me._lblLabel_3.Name = "_lblLabel_3"
		Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_3.Size = New System.Drawing.Size(49, 13)
		Me._lblLabel_3.TabIndex = 39
		Me._lblLabel_3.Tag = "5"
		Me._lblLabel_3.Text = "Outer"
		'
		'_lblLabel_2
		'
		Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_2.Location = New System.Drawing.Point(293, 149)
		Me._lblLabel_2.Name = "_lblLabel_2"
		Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_2.Size = New System.Drawing.Size(69, 13)
		Me._lblLabel_2.TabIndex = 38
		Me._lblLabel_2.Tag = "4"
		Me._lblLabel_2.Text = "Intermediate"
		'
		'_lblLabel_0
		'
		Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_0.Location = New System.Drawing.Point(69, 65)
		Me._lblLabel_0.Name = "_lblLabel_0"
		Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_0.Size = New System.Drawing.Size(49, 13)
		Me._lblLabel_0.TabIndex = 36
		Me._lblLabel_0.Tag = "2"
		Me._lblLabel_0.Text = "Packing"
		'
		'lblDetailStatus
		'
		Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDetailStatus.Location = New System.Drawing.Point(6, 353)
		Me.lblDetailStatus.Name = "lblDetailStatus"
		Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDetailStatus.Size = New System.Drawing.Size(506, 17)
		Me.lblDetailStatus.TabIndex = 35
		Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(2, 41)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(510, 20)
		Me.lblTitle.TabIndex = 34
		Me.lblTitle.Text = "Explosive Packaging Instructions"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cmdBack
		'
		Me.cmdBack.Location = New System.Drawing.Point(148, 321)
		Me.cmdBack.Name = "cmdBack"
		Me.cmdBack.Size = New System.Drawing.Size(73, 25)
		Me.cmdBack.TabIndex = 7
		Me.cmdBack.Text = "<< Back"
		Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(6, 321)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
		Me.cmdHelp.TabIndex = 6
		Me.cmdHelp.Text = "Help"
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
		'
		'cmdNext
		'
		Me.cmdNext.Location = New System.Drawing.Point(308, 321)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(73, 25)
		Me.cmdNext.TabIndex = 9
		Me.cmdNext.Text = "Next >>"
		Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(228, 321)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.TabIndex = 8
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
		'
		'lstPackMethod
		'
		Me.lstPackMethod.FormattingEnabled = True
		Me.lstPackMethod.Location = New System.Drawing.Point(6, 81)
		Me.lstPackMethod.Name = "lstPackMethod"
		Me.lstPackMethod.Size = New System.Drawing.Size(62, 225)
		Me.lstPackMethod.TabIndex = 1
		Me.lstPackMethod.Tag = "1"
		Me.ToolTip1.SetToolTip(Me.lstPackMethod, "Specific packing requirements for explosives (173.62).")
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(6, 66)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(61, 13)
		Me.Label1.TabIndex = 41
		Me.Label1.Tag = "1"
		Me.Label1.Text = "Instruction"
		'
		'frmShipWizExplosive
		'
		Me.AcceptButton = Me.cmdNext
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(517, 374)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lstPackMethod)
		Me.Controls.Add(Me._fraPanel_2)
		Me.Controls.Add(Me._lblLabel_3)
		Me.Controls.Add(Me._lblLabel_2)
		Me.Controls.Add(Me._lblLabel_0)
		Me.Controls.Add(Me.lblDetailStatus)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.txtPacking)
		Me.Controls.Add(Me.cmdBack)
		Me.Controls.Add(Me.txtOuterRec)
		Me.Controls.Add(Me.txtInnerRec)
		Me.Controls.Add(Me.txtIntermediate)
		Me.Controls.Add(Me._lblLabel_1)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdNext)
		Me.Controls.Add(Me.cmdCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmShipWizExplosive"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Haz-Shipper Package Creation"
		Me.ToolTip1.SetToolTip(Me, "The Explosives Table specifies the Packing Instructions assigned to each explosiv" & _
        "e.")
		Me._fraPanel_2.ResumeLayout(False)
		Me._fraPanel_2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents lblMaterial As System.Windows.Forms.Label
	Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
	Public WithEvents lblUNNum As System.Windows.Forms.Label
	Public WithEvents lblCustomerID As System.Windows.Forms.Label
	Public WithEvents lblModeDesc As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Public WithEvents lblRQ As System.Windows.Forms.Label
	Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents lblClass As System.Windows.Forms.Label
	Public WithEvents lblPkGroup As System.Windows.Forms.Label
	Public WithEvents txtPacking As System.Windows.Forms.RichTextBox
	Public WithEvents txtOuterRec As System.Windows.Forms.RichTextBox
	Public WithEvents txtInnerRec As System.Windows.Forms.RichTextBox
	Public WithEvents txtIntermediate As System.Windows.Forms.RichTextBox
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
	Public WithEvents lblDetailStatus As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents lstPackMethod As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
