<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemplate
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
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtTemplateNotes As CyleNix.ctlMemo
	Public WithEvents txtTemplateName As CyleNix.ctlTextBox
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTemplate))
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.txtTemplateNotes = New CyleNix.ctlMemo
		Me.txtTemplateName = New CyleNix.ctlTextBox
		Me._lblLabel_2 = New System.Windows.Forms.Label
		Me.lblTitle = New System.Windows.Forms.Label
		Me._lblLabel_1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(30, 418)
		Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(134, 42)
		Me.cmdHelp.TabIndex = 3
		Me.cmdHelp.Text = "Help"
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(406, 418)
		Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(162, 42)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Exit without saving the template.")
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(214, 418)
		Me.cmdSave.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(162, 42)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "Save"
		Me.ToolTip1.SetToolTip(Me.cmdSave, "Save the template.")
		'
		'txtTemplateNotes
		'
		Me.txtTemplateNotes.FocusSelect = False
		Me.txtTemplateNotes.Location = New System.Drawing.Point(22, 234)
		Me.txtTemplateNotes.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
		Me.txtTemplateNotes.MaxLength = 2147483647
		Me.txtTemplateNotes.Name = "txtTemplateNotes"
		Me.txtTemplateNotes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.txtTemplateNotes.SelLength = 0
		Me.txtTemplateNotes.SelStart = 0
		Me.txtTemplateNotes.SelText = ""
		Me.txtTemplateNotes.Size = New System.Drawing.Size(714, 170)
		Me.txtTemplateNotes.TabIndex = 2
		Me.txtTemplateNotes.Tag = "2"
		Me.ToolTip1.SetToolTip(Me.txtTemplateNotes, "Enter a checklist or notes for this template.  These notes will be displayed when" & _
		" selected.")
		Me.txtTemplateNotes.ToolTipText = ""
		Me.txtTemplateNotes.UseRTF = False
		'
		'txtTemplateName
		'
		Me.txtTemplateName.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTemplateName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTemplateName.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csNormal
		Me.txtTemplateName.CharacterTable = ""
		Me.txtTemplateName.FillChar = "_"
		Me.txtTemplateName.FocusSelect = False
		Me.txtTemplateName.Location = New System.Drawing.Point(22, 130)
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
		Me.txtTemplateName.Size = New System.Drawing.Size(714, 32)
		Me.txtTemplateName.TabIndex = 1
		Me.txtTemplateName.Tag = "1"
		Me.txtTemplateName.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtTemplateName.TextLength = 0
		Me.txtTemplateName.TextRaw = ""
		Me.txtTemplateName.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtTemplateName, "Enter a unique descriptive template name.")
		Me.txtTemplateName.UseFillChar = False
		'
		'_lblLabel_2
		'
		Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_2.Location = New System.Drawing.Point(30, 194)
		Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_2.Name = "_lblLabel_2"
		Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_2.Size = New System.Drawing.Size(242, 26)
		Me._lblLabel_2.TabIndex = 15
		Me._lblLabel_2.Tag = "2"
		Me._lblLabel_2.Text = "Compliance Checklist"
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(222, 26)
		Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(330, 42)
		Me.lblTitle.TabIndex = 13
		Me.lblTitle.Text = "Saving Template"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblLabel_1
		'
		Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_1.Location = New System.Drawing.Point(30, 98)
		Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_1.Name = "_lblLabel_1"
		Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_1.Size = New System.Drawing.Size(242, 26)
		Me._lblLabel_1.TabIndex = 14
		Me._lblLabel_1.Tag = "1"
		Me._lblLabel_1.Text = "Unique Template Name"
		'
		'frmTemplate
		'
		Me.AcceptButton = Me.cmdSave
		Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(756, 486)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.txtTemplateNotes)
		Me.Controls.Add(Me.txtTemplateName)
		Me.Controls.Add(Me._lblLabel_2)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me._lblLabel_1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
		Me.Name = "frmTemplate"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Saving Template"
		Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
