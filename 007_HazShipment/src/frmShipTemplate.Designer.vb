<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipTemplate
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipTemplate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNotes = New System.Windows.Forms.RichTextBox
        Me.lkpTemplateName = New IxvaRio.ctlLookup
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblLabel_2 = New System.Windows.Forms.Label
        Me.lblDetailStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.fraPannel = New System.Windows.Forms.GroupBox
        Me.lblModeDesc = New System.Windows.Forms.Label
        Me._lblLabel_3 = New System.Windows.Forms.Label
        Me._lblLabel_4 = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraPannel.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(44, 130)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(349, 49)
        Me.txtNotes.TabIndex = 14
        Me.txtNotes.TabStop = False
        Me.txtNotes.Tag = "1"
        Me.txtNotes.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtNotes, "Compliance Checklist for this Template.")
        '
        'lkpTemplateName
        '
        Me.lkpTemplateName.AllowEdit = False
        Me.lkpTemplateName.Location = New System.Drawing.Point(156, 86)
        Me.lkpTemplateName.Margin = New System.Windows.Forms.Padding(0)
        Me.lkpTemplateName.Name = "lkpTemplateName"
        Me.lkpTemplateName.SelLength = 0
        Me.lkpTemplateName.SelStart = 0
        Me.lkpTemplateName.SelText = ""
        Me.lkpTemplateName.Size = New System.Drawing.Size(133, 20)
        Me.lkpTemplateName.TabIndex = 13
        Me.lkpTemplateName.TableName = Nothing
        Me.lkpTemplateName.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.lkpTemplateName, "Select a Template to add to the Current Shipment.")
        Me.lkpTemplateName.ToolTip = ""
        Me.lkpTemplateName.UDFLookup = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(128, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(173, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Compliance Checklist"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.AutoSize = True
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(92, 90)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(58, 14)
        Me._lblLabel_2.TabIndex = 21
        Me._lblLabel_2.Tag = "0"
        Me._lblLabel_2.Text = "Template"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(8, 222)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(417, 17)
        Me.lblDetailStatus.TabIndex = 20
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(4, 46)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(424, 20)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Select Template for Material"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(60, 14)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(65, 13)
        Me.lblCustomerID.TabIndex = 8
        Me.lblCustomerID.Text = "Customer"
        '
        'fraPannel
        '
        Me.fraPannel.Controls.Add(Me.lblCustomerID)
        Me.fraPannel.Controls.Add(Me.lblModeDesc)
        Me.fraPannel.Controls.Add(Me._lblLabel_3)
        Me.fraPannel.Controls.Add(Me._lblLabel_4)
        Me.fraPannel.Location = New System.Drawing.Point(8, 10)
        Me.fraPannel.Name = "fraPannel"
        Me.fraPannel.Size = New System.Drawing.Size(413, 29)
        Me.fraPannel.TabIndex = 18
        Me.fraPannel.TabStop = False
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(176, 15)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(165, 13)
        Me.lblModeDesc.TabIndex = 7
        Me.lblModeDesc.Text = "Mode Description"
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(3, 15)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(55, 14)
        Me._lblLabel_3.TabIndex = 6
        Me._lblLabel_3.Text = "Customer"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(132, 15)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(34, 14)
        Me._lblLabel_4.TabIndex = 5
        Me._lblLabel_4.Text = "Mode"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 190)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 17
        Me.cmdHelp.Text = "Help"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(128, 190)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 25)
        Me.cmdOK.TabIndex = 15
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(208, 190)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Cancel"
        '
        'frmShipTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(432, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.fraPannel)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lkpTemplateName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmShipTemplate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.fraPannel.ResumeLayout(False)
        Me.fraPannel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtNotes As System.Windows.Forms.RichTextBox
    Public WithEvents lkpTemplateName As IxvaRio.ctlLookup
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblCustomerID As System.Windows.Forms.Label
    Public WithEvents fraPannel As System.Windows.Forms.GroupBox
    Public WithEvents lblModeDesc As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
#End Region
End Class
