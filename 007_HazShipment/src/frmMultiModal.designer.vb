<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiModal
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiModal))
		Me.cmdAddBasic = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.txtMulti2 = New CyleNix.ctlTextBox
		Me.txtMulti5 = New CyleNix.ctlTextBox
		Me.txtMulti10 = New CyleNix.ctlTextBox
		Me.txtMulti11 = New CyleNix.ctlTextBox
		Me.txtMulti12 = New CyleNix.ctlTextBox
		Me.txtMulti13 = New CyleNix.ctlTextBox
		Me.txtMulti15 = New CyleNix.ctlTextBox
		Me.txtMulti16 = New CyleNix.ctlTextBox
		Me.txtMulti17 = New CyleNix.ctlTextBox
		Me.txtMulti18 = New CyleNix.ctlTextBox
		Me.txtMulti19 = New CyleNix.ctlTextBox
		Me.txtMulti201 = New CyleNix.ctlTextBox
		Me.txtMulti202 = New CyleNix.ctlTextBox
		Me.txtMulti203 = New CyleNix.ctlTextBox
		Me.txtMulti211 = New CyleNix.ctlTextBox
		Me.txtMulti212 = New CyleNix.ctlTextBox
		Me._lblLabel_28 = New System.Windows.Forms.Label
		Me._lblLabel_27 = New System.Windows.Forms.Label
		Me._lblLabel_26 = New System.Windows.Forms.Label
		Me._lblLabel_25 = New System.Windows.Forms.Label
		Me._lblLabel_24 = New System.Windows.Forms.Label
		Me._lblLabel_23 = New System.Windows.Forms.Label
		Me._lblLabel_22 = New System.Windows.Forms.Label
		Me._lblLabel_21 = New System.Windows.Forms.Label
		Me._lblLabel_20 = New System.Windows.Forms.Label
		Me._lblLabel_19 = New System.Windows.Forms.Label
		Me._lblLabel_18 = New System.Windows.Forms.Label
		Me._lblLabel_17 = New System.Windows.Forms.Label
		Me._lblLabel_16 = New System.Windows.Forms.Label
		Me._lblLabel_15 = New System.Windows.Forms.Label
		Me._lblLabel_14 = New System.Windows.Forms.Label
		Me._lblLabel_13 = New System.Windows.Forms.Label
		Me._lblLabel_12 = New System.Windows.Forms.Label
		Me._lblLabel_11 = New System.Windows.Forms.Label
		Me._lblLabel_10 = New System.Windows.Forms.Label
		Me._lblLabel_9 = New System.Windows.Forms.Label
		Me._lblLabel_8 = New System.Windows.Forms.Label
		Me._lblLabel_7 = New System.Windows.Forms.Label
		Me._lblLabel_6 = New System.Windows.Forms.Label
		Me._lblLabel_5 = New System.Windows.Forms.Label
		Me._lblLabel_4 = New System.Windows.Forms.Label
		Me._lblLabel_3 = New System.Windows.Forms.Label
		Me._lblLabel_2 = New System.Windows.Forms.Label
		Me._lblLabel_1 = New System.Windows.Forms.Label
		Me._lblLabel_0 = New System.Windows.Forms.Label
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SuspendLayout()
		'
		'cmdAddBasic
		'
		Me.cmdAddBasic.Location = New System.Drawing.Point(482, 476)
		Me.cmdAddBasic.Margin = New System.Windows.Forms.Padding(6)
		Me.cmdAddBasic.Name = "cmdAddBasic"
		Me.cmdAddBasic.Size = New System.Drawing.Size(362, 58)
		Me.cmdAddBasic.TabIndex = 66
		Me.cmdAddBasic.Text = "&Add to the Basic Description"
		Me.ToolTip1.SetToolTip(Me.cmdAddBasic, "Add any additional information to the Basic Description.")
		'
		'cmdPrint
		'
		Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.Location = New System.Drawing.Point(872, 476)
		Me.cmdPrint.Margin = New System.Windows.Forms.Padding(6)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(326, 58)
		Me.cmdPrint.TabIndex = 67
		Me.cmdPrint.Text = "Print/Align Paperwork"
		Me.ToolTip1.SetToolTip(Me.cmdPrint, "Preview/Align/Print the Multimodal Dangerous Goods Form.")
		'
		'cmdExit
		'
		Me.cmdExit.Location = New System.Drawing.Point(1228, 476)
		Me.cmdExit.Margin = New System.Windows.Forms.Padding(6)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(242, 58)
		Me.cmdExit.TabIndex = 68
		Me.cmdExit.Text = "Exit"
		Me.ToolTip1.SetToolTip(Me.cmdExit, "Exit this screen.")
		'
		'cmdHelp
		'
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(40, 484)
		Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
		Me.cmdHelp.TabIndex = 65
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
		'
		'txtMulti2
		'
		Me.txtMulti2.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti2.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti2.CharacterTable = ""
		Me.txtMulti2.FillChar = "_"
		Me.txtMulti2.FocusSelect = False
		Me.txtMulti2.Location = New System.Drawing.Point(380, 24)
		Me.txtMulti2.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti2.Mask = ""
		Me.txtMulti2.MaskChars = Nothing
		Me.txtMulti2.MaxCharacters = 0
		Me.txtMulti2.MaxLength = 0
		Me.txtMulti2.MultiLine = False
		Me.txtMulti2.Name = "txtMulti2"
		Me.txtMulti2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti2.SelLength = 0
		Me.txtMulti2.SelStart = 0
		Me.txtMulti2.SelText = ""
		Me.txtMulti2.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti2.TabIndex = 49
		Me.txtMulti2.Tag = "0"
		Me.txtMulti2.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti2.TextLength = 0
		Me.txtMulti2.TextRaw = ""
		Me.txtMulti2.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti2, "Enter the Transport document number.")
		Me.txtMulti2.UseFillChar = False
		'
		'txtMulti5
		'
		Me.txtMulti5.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti5.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti5.CharacterTable = ""
		Me.txtMulti5.FillChar = "_"
		Me.txtMulti5.FocusSelect = False
		Me.txtMulti5.Location = New System.Drawing.Point(380, 72)
		Me.txtMulti5.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti5.Mask = ""
		Me.txtMulti5.MaskChars = Nothing
		Me.txtMulti5.MaxCharacters = 0
		Me.txtMulti5.MaxLength = 0
		Me.txtMulti5.MultiLine = False
		Me.txtMulti5.Name = "txtMulti5"
		Me.txtMulti5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti5.SelLength = 0
		Me.txtMulti5.SelStart = 0
		Me.txtMulti5.SelText = ""
		Me.txtMulti5.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti5.TabIndex = 50
		Me.txtMulti5.Tag = "1"
		Me.txtMulti5.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti5.TextLength = 0
		Me.txtMulti5.TextRaw = ""
		Me.txtMulti5.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti5, "Enter the Freight forwarder's reference.")
		Me.txtMulti5.UseFillChar = False
		'
		'txtMulti10
		'
		Me.txtMulti10.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti10.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti10.CharacterTable = ""
		Me.txtMulti10.FillChar = "_"
		Me.txtMulti10.FocusSelect = False
		Me.txtMulti10.Location = New System.Drawing.Point(380, 120)
		Me.txtMulti10.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti10.Mask = ""
		Me.txtMulti10.MaskChars = Nothing
		Me.txtMulti10.MaxCharacters = 0
		Me.txtMulti10.MaxLength = 0
		Me.txtMulti10.MultiLine = False
		Me.txtMulti10.Name = "txtMulti10"
		Me.txtMulti10.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti10.SelLength = 0
		Me.txtMulti10.SelStart = 0
		Me.txtMulti10.SelText = ""
		Me.txtMulti10.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti10.TabIndex = 51
		Me.txtMulti10.Tag = "2"
		Me.txtMulti10.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti10.TextLength = 0
		Me.txtMulti10.TextRaw = ""
		Me.txtMulti10.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti10, "Enter the Vessel/flight No. and date.")
		Me.txtMulti10.UseFillChar = False
		'
		'txtMulti11
		'
		Me.txtMulti11.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti11.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti11.CharacterTable = ""
		Me.txtMulti11.FillChar = "_"
		Me.txtMulti11.FocusSelect = False
		Me.txtMulti11.Location = New System.Drawing.Point(380, 168)
		Me.txtMulti11.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti11.Mask = ""
		Me.txtMulti11.MaskChars = Nothing
		Me.txtMulti11.MaxCharacters = 0
		Me.txtMulti11.MaxLength = 0
		Me.txtMulti11.MultiLine = False
		Me.txtMulti11.Name = "txtMulti11"
		Me.txtMulti11.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti11.SelLength = 0
		Me.txtMulti11.SelStart = 0
		Me.txtMulti11.SelText = ""
		Me.txtMulti11.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti11.TabIndex = 52
		Me.txtMulti11.Tag = "3"
		Me.txtMulti11.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti11.TextLength = 0
		Me.txtMulti11.TextRaw = ""
		Me.txtMulti11.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti11, "Enter the Port/place of loading.")
		Me.txtMulti11.UseFillChar = False
		'
		'txtMulti12
		'
		Me.txtMulti12.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti12.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti12.CharacterTable = ""
		Me.txtMulti12.FillChar = "_"
		Me.txtMulti12.FocusSelect = False
		Me.txtMulti12.Location = New System.Drawing.Point(380, 220)
		Me.txtMulti12.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti12.Mask = ""
		Me.txtMulti12.MaskChars = Nothing
		Me.txtMulti12.MaxCharacters = 0
		Me.txtMulti12.MaxLength = 0
		Me.txtMulti12.MultiLine = False
		Me.txtMulti12.Name = "txtMulti12"
		Me.txtMulti12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti12.SelLength = 0
		Me.txtMulti12.SelStart = 0
		Me.txtMulti12.SelText = ""
		Me.txtMulti12.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti12.TabIndex = 53
		Me.txtMulti12.Tag = "4"
		Me.txtMulti12.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti12.TextLength = 0
		Me.txtMulti12.TextRaw = ""
		Me.txtMulti12.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti12, "Enter the Port/place of Discharge.")
		Me.txtMulti12.UseFillChar = False
		'
		'txtMulti13
		'
		Me.txtMulti13.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti13.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti13.CharacterTable = ""
		Me.txtMulti13.FillChar = "_"
		Me.txtMulti13.FocusSelect = False
		Me.txtMulti13.Location = New System.Drawing.Point(380, 272)
		Me.txtMulti13.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti13.Mask = ""
		Me.txtMulti13.MaskChars = Nothing
		Me.txtMulti13.MaxCharacters = 0
		Me.txtMulti13.MaxLength = 0
		Me.txtMulti13.MultiLine = False
		Me.txtMulti13.Name = "txtMulti13"
		Me.txtMulti13.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti13.SelLength = 0
		Me.txtMulti13.SelStart = 0
		Me.txtMulti13.SelText = ""
		Me.txtMulti13.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti13.TabIndex = 54
		Me.txtMulti13.Tag = "5"
		Me.txtMulti13.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti13.TextLength = 0
		Me.txtMulti13.TextRaw = ""
		Me.txtMulti13.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti13, "Enter the Destination")
		Me.txtMulti13.UseFillChar = False
		'
		'txtMulti15
		'
		Me.txtMulti15.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti15.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti15.CharacterTable = ""
		Me.txtMulti15.FillChar = "_"
		Me.txtMulti15.FocusSelect = False
		Me.txtMulti15.Location = New System.Drawing.Point(380, 324)
		Me.txtMulti15.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti15.Mask = ""
		Me.txtMulti15.MaskChars = Nothing
		Me.txtMulti15.MaxCharacters = 0
		Me.txtMulti15.MaxLength = 0
		Me.txtMulti15.MultiLine = False
		Me.txtMulti15.Name = "txtMulti15"
		Me.txtMulti15.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti15.SelLength = 0
		Me.txtMulti15.SelStart = 0
		Me.txtMulti15.SelText = ""
		Me.txtMulti15.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti15.TabIndex = 55
		Me.txtMulti15.Tag = "6"
		Me.txtMulti15.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti15.TextLength = 0
		Me.txtMulti15.TextRaw = ""
		Me.txtMulti15.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti15, "Enter the Container identification No. / vechicle registration No.")
		Me.txtMulti15.UseFillChar = False
		'
		'txtMulti16
		'
		Me.txtMulti16.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti16.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti16.CharacterTable = ""
		Me.txtMulti16.FillChar = "_"
		Me.txtMulti16.FocusSelect = False
		Me.txtMulti16.Location = New System.Drawing.Point(1148, 24)
		Me.txtMulti16.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti16.Mask = ""
		Me.txtMulti16.MaskChars = Nothing
		Me.txtMulti16.MaxCharacters = 0
		Me.txtMulti16.MaxLength = 0
		Me.txtMulti16.MultiLine = False
		Me.txtMulti16.Name = "txtMulti16"
		Me.txtMulti16.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti16.SelLength = 0
		Me.txtMulti16.SelStart = 0
		Me.txtMulti16.SelText = ""
		Me.txtMulti16.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti16.TabIndex = 56
		Me.txtMulti16.Tag = "7"
		Me.txtMulti16.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti16.TextLength = 0
		Me.txtMulti16.TextRaw = ""
		Me.txtMulti16.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti16, "Enter the Seal number(s)")
		Me.txtMulti16.UseFillChar = False
		'
		'txtMulti17
		'
		Me.txtMulti17.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti17.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti17.CharacterTable = ""
		Me.txtMulti17.FillChar = "_"
		Me.txtMulti17.FocusSelect = False
		Me.txtMulti17.Location = New System.Drawing.Point(1148, 72)
		Me.txtMulti17.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti17.Mask = ""
		Me.txtMulti17.MaskChars = Nothing
		Me.txtMulti17.MaxCharacters = 0
		Me.txtMulti17.MaxLength = 0
		Me.txtMulti17.MultiLine = False
		Me.txtMulti17.Name = "txtMulti17"
		Me.txtMulti17.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti17.SelLength = 0
		Me.txtMulti17.SelStart = 0
		Me.txtMulti17.SelText = ""
		Me.txtMulti17.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti17.TabIndex = 57
		Me.txtMulti17.Tag = "8"
		Me.txtMulti17.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti17.TextLength = 0
		Me.txtMulti17.TextRaw = ""
		Me.txtMulti17.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti17, "Enter the Container/vehicle size & type.")
		Me.txtMulti17.UseFillChar = False
		'
		'txtMulti18
		'
		Me.txtMulti18.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti18.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti18.CharacterTable = ""
		Me.txtMulti18.FillChar = "_"
		Me.txtMulti18.FocusSelect = False
		Me.txtMulti18.Location = New System.Drawing.Point(1148, 124)
		Me.txtMulti18.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti18.Mask = ""
		Me.txtMulti18.MaskChars = Nothing
		Me.txtMulti18.MaxCharacters = 0
		Me.txtMulti18.MaxLength = 0
		Me.txtMulti18.MultiLine = False
		Me.txtMulti18.Name = "txtMulti18"
		Me.txtMulti18.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti18.SelLength = 0
		Me.txtMulti18.SelStart = 0
		Me.txtMulti18.SelText = ""
		Me.txtMulti18.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti18.TabIndex = 58
		Me.txtMulti18.Tag = "9"
		Me.txtMulti18.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti18.TextLength = 0
		Me.txtMulti18.TextRaw = ""
		Me.txtMulti18.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti18, "Enter the Tare mass (kg)")
		Me.txtMulti18.UseFillChar = False
		'
		'txtMulti19
		'
		Me.txtMulti19.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti19.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti19.CharacterTable = ""
		Me.txtMulti19.FillChar = "_"
		Me.txtMulti19.FocusSelect = False
		Me.txtMulti19.Location = New System.Drawing.Point(1150, 172)
		Me.txtMulti19.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti19.Mask = ""
		Me.txtMulti19.MaskChars = Nothing
		Me.txtMulti19.MaxCharacters = 0
		Me.txtMulti19.MaxLength = 0
		Me.txtMulti19.MultiLine = False
		Me.txtMulti19.Name = "txtMulti19"
		Me.txtMulti19.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti19.SelLength = 0
		Me.txtMulti19.SelStart = 0
		Me.txtMulti19.SelText = ""
		Me.txtMulti19.Size = New System.Drawing.Size(332, 32)
		Me.txtMulti19.TabIndex = 59
		Me.txtMulti19.Tag = "10"
		Me.txtMulti19.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti19.TextLength = 0
		Me.txtMulti19.TextRaw = ""
		Me.txtMulti19.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti19, "Enter the Total gross mass (including tare) (kg).")
		Me.txtMulti19.UseFillChar = False
		'
		'txtMulti201
		'
		Me.txtMulti201.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti201.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti201.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti201.CharacterTable = ""
		Me.txtMulti201.FillChar = "_"
		Me.txtMulti201.FocusSelect = False
		Me.txtMulti201.Location = New System.Drawing.Point(1152, 220)
		Me.txtMulti201.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti201.Mask = ""
		Me.txtMulti201.MaskChars = Nothing
		Me.txtMulti201.MaxCharacters = 0
		Me.txtMulti201.MaxLength = 0
		Me.txtMulti201.MultiLine = False
		Me.txtMulti201.Name = "txtMulti201"
		Me.txtMulti201.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti201.SelLength = 0
		Me.txtMulti201.SelStart = 0
		Me.txtMulti201.SelText = ""
		Me.txtMulti201.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti201.TabIndex = 60
		Me.txtMulti201.Tag = "11"
		Me.txtMulti201.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti201.TextLength = 0
		Me.txtMulti201.TextRaw = ""
		Me.txtMulti201.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti201, "Enter the Name of Company.")
		Me.txtMulti201.UseFillChar = False
		'
		'txtMulti202
		'
		Me.txtMulti202.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti202.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti202.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti202.CharacterTable = ""
		Me.txtMulti202.FillChar = "_"
		Me.txtMulti202.FocusSelect = False
		Me.txtMulti202.Location = New System.Drawing.Point(1150, 268)
		Me.txtMulti202.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti202.Mask = ""
		Me.txtMulti202.MaskChars = Nothing
		Me.txtMulti202.MaxCharacters = 0
		Me.txtMulti202.MaxLength = 0
		Me.txtMulti202.MultiLine = False
		Me.txtMulti202.Name = "txtMulti202"
		Me.txtMulti202.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti202.SelLength = 0
		Me.txtMulti202.SelStart = 0
		Me.txtMulti202.SelText = ""
		Me.txtMulti202.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti202.TabIndex = 61
		Me.txtMulti202.Tag = "12"
		Me.txtMulti202.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti202.TextLength = 0
		Me.txtMulti202.TextRaw = ""
		Me.txtMulti202.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti202, "Enter the Name/status of declarant.")
		Me.txtMulti202.UseFillChar = False
		'
		'txtMulti203
		'
		Me.txtMulti203.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti203.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti203.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti203.CharacterTable = ""
		Me.txtMulti203.FillChar = "_"
		Me.txtMulti203.FocusSelect = False
		Me.txtMulti203.Location = New System.Drawing.Point(1150, 316)
		Me.txtMulti203.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti203.Mask = ""
		Me.txtMulti203.MaskChars = Nothing
		Me.txtMulti203.MaxCharacters = 0
		Me.txtMulti203.MaxLength = 0
		Me.txtMulti203.MultiLine = False
		Me.txtMulti203.Name = "txtMulti203"
		Me.txtMulti203.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti203.SelLength = 0
		Me.txtMulti203.SelStart = 0
		Me.txtMulti203.SelText = ""
		Me.txtMulti203.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti203.TabIndex = 62
		Me.txtMulti203.Tag = "13"
		Me.txtMulti203.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti203.TextLength = 0
		Me.txtMulti203.TextRaw = ""
		Me.txtMulti203.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti203, "Enter the Place and date.")
		Me.txtMulti203.UseFillChar = False
		'
		'txtMulti211
		'
		Me.txtMulti211.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti211.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti211.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti211.CharacterTable = ""
		Me.txtMulti211.FillChar = "_"
		Me.txtMulti211.FocusSelect = False
		Me.txtMulti211.Location = New System.Drawing.Point(1152, 364)
		Me.txtMulti211.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti211.Mask = ""
		Me.txtMulti211.MaskChars = Nothing
		Me.txtMulti211.MaxCharacters = 0
		Me.txtMulti211.MaxLength = 0
		Me.txtMulti211.MultiLine = False
		Me.txtMulti211.Name = "txtMulti211"
		Me.txtMulti211.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti211.SelLength = 0
		Me.txtMulti211.SelStart = 0
		Me.txtMulti211.SelText = ""
		Me.txtMulti211.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti211.TabIndex = 63
		Me.txtMulti211.Tag = "14"
		Me.txtMulti211.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti211.TextLength = 0
		Me.txtMulti211.TextRaw = ""
		Me.txtMulti211.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti211, "Enter the Haulier's name.")
		Me.txtMulti211.UseFillChar = False
		'
		'txtMulti212
		'
		Me.txtMulti212.Alignment = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtMulti212.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMulti212.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.MixedCase
		Me.txtMulti212.CharacterTable = ""
		Me.txtMulti212.FillChar = "_"
		Me.txtMulti212.FocusSelect = False
		Me.txtMulti212.Location = New System.Drawing.Point(1150, 412)
		Me.txtMulti212.Margin = New System.Windows.Forms.Padding(12)
		Me.txtMulti212.Mask = ""
		Me.txtMulti212.MaskChars = Nothing
		Me.txtMulti212.MaxCharacters = 0
		Me.txtMulti212.MaxLength = 0
		Me.txtMulti212.MultiLine = False
		Me.txtMulti212.Name = "txtMulti212"
		Me.txtMulti212.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.txtMulti212.SelLength = 0
		Me.txtMulti212.SelStart = 0
		Me.txtMulti212.SelText = ""
		Me.txtMulti212.Size = New System.Drawing.Size(334, 32)
		Me.txtMulti212.TabIndex = 64
		Me.txtMulti212.Tag = "15"
		Me.txtMulti212.TextColor = System.Drawing.SystemColors.WindowText
		Me.txtMulti212.TextLength = 0
		Me.txtMulti212.TextRaw = ""
		Me.txtMulti212.ToolTip = ""
		Me.ToolTip1.SetToolTip(Me.txtMulti212, "Enter the Vehicle reg. no.")
		Me.txtMulti212.UseFillChar = False
		'
		'_lblLabel_28
		'
		Me._lblLabel_28.AutoSize = True
		Me._lblLabel_28.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_28.Location = New System.Drawing.Point(980, 420)
		Me._lblLabel_28.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_28.Name = "_lblLabel_28"
		Me._lblLabel_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_28.Size = New System.Drawing.Size(160, 25)
		Me._lblLabel_28.TabIndex = 97
		Me._lblLabel_28.Tag = "15"
		Me._lblLabel_28.Text = "Vehicle reg. no."
		Me._lblLabel_28.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_27
		'
		Me._lblLabel_27.AutoSize = True
		Me._lblLabel_27.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_27.Location = New System.Drawing.Point(990, 372)
		Me._lblLabel_27.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_27.Name = "_lblLabel_27"
		Me._lblLabel_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_27.Size = New System.Drawing.Size(148, 25)
		Me._lblLabel_27.TabIndex = 96
		Me._lblLabel_27.Tag = "14"
		Me._lblLabel_27.Text = "Hauler's name"
		Me._lblLabel_27.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_26
		'
		Me._lblLabel_26.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_26.Location = New System.Drawing.Point(726, 372)
		Me._lblLabel_26.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_26.Name = "_lblLabel_26"
		Me._lblLabel_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_26.Size = New System.Drawing.Size(254, 26)
		Me._lblLabel_26.TabIndex = 95
		Me._lblLabel_26.Text = "21..................................."
		'
		'_lblLabel_25
		'
		Me._lblLabel_25.AutoSize = True
		Me._lblLabel_25.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_25.Location = New System.Drawing.Point(986, 324)
		Me._lblLabel_25.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_25.Name = "_lblLabel_25"
		Me._lblLabel_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_25.Size = New System.Drawing.Size(155, 25)
		Me._lblLabel_25.TabIndex = 94
		Me._lblLabel_25.Tag = "13"
		Me._lblLabel_25.Text = "Place and date"
		Me._lblLabel_25.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_24
		'
		Me._lblLabel_24.AutoSize = True
		Me._lblLabel_24.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_24.Location = New System.Drawing.Point(888, 276)
		Me._lblLabel_24.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_24.Name = "_lblLabel_24"
		Me._lblLabel_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_24.Size = New System.Drawing.Size(252, 25)
		Me._lblLabel_24.TabIndex = 93
		Me._lblLabel_24.Tag = "12"
		Me._lblLabel_24.Text = "Name/status of declarant"
		Me._lblLabel_24.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_23
		'
		Me._lblLabel_23.AutoSize = True
		Me._lblLabel_23.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_23.Location = New System.Drawing.Point(952, 228)
		Me._lblLabel_23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_23.Name = "_lblLabel_23"
		Me._lblLabel_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_23.Size = New System.Drawing.Size(195, 25)
		Me._lblLabel_23.TabIndex = 92
		Me._lblLabel_23.Tag = "11"
		Me._lblLabel_23.Text = "Name of Company"
		Me._lblLabel_23.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_22
		'
		Me._lblLabel_22.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_22.Location = New System.Drawing.Point(726, 228)
		Me._lblLabel_22.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_22.Name = "_lblLabel_22"
		Me._lblLabel_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_22.Size = New System.Drawing.Size(218, 26)
		Me._lblLabel_22.TabIndex = 91
		Me._lblLabel_22.Text = "20..............................."
		'
		'_lblLabel_21
		'
		Me._lblLabel_21.AutoSize = True
		Me._lblLabel_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_21.Location = New System.Drawing.Point(778, 180)
		Me._lblLabel_21.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_21.Name = "_lblLabel_21"
		Me._lblLabel_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_21.Size = New System.Drawing.Size(364, 25)
		Me._lblLabel_21.TabIndex = 90
		Me._lblLabel_21.Tag = "10"
		Me._lblLabel_21.Text = "Total gross mass (including tare) (kg)"
		Me._lblLabel_21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_20
		'
		Me._lblLabel_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_20.Location = New System.Drawing.Point(726, 180)
		Me._lblLabel_20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_20.Name = "_lblLabel_20"
		Me._lblLabel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_20.Size = New System.Drawing.Size(46, 26)
		Me._lblLabel_20.TabIndex = 89
		Me._lblLabel_20.Text = "19.."
		'
		'_lblLabel_19
		'
		Me._lblLabel_19.AutoSize = True
		Me._lblLabel_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_19.Location = New System.Drawing.Point(986, 132)
		Me._lblLabel_19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_19.Name = "_lblLabel_19"
		Me._lblLabel_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_19.Size = New System.Drawing.Size(155, 25)
		Me._lblLabel_19.TabIndex = 88
		Me._lblLabel_19.Tag = "9"
		Me._lblLabel_19.Text = "Tare mass (kg)"
		Me._lblLabel_19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_18
		'
		Me._lblLabel_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_18.Location = New System.Drawing.Point(726, 132)
		Me._lblLabel_18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_18.Name = "_lblLabel_18"
		Me._lblLabel_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_18.Size = New System.Drawing.Size(250, 26)
		Me._lblLabel_18.TabIndex = 87
		Me._lblLabel_18.Text = "18....................................."
		'
		'_lblLabel_17
		'
		Me._lblLabel_17.AutoSize = True
		Me._lblLabel_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_17.Location = New System.Drawing.Point(848, 80)
		Me._lblLabel_17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_17.Name = "_lblLabel_17"
		Me._lblLabel_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_17.Size = New System.Drawing.Size(290, 25)
		Me._lblLabel_17.TabIndex = 86
		Me._lblLabel_17.Tag = "8"
		Me._lblLabel_17.Text = "Container/vehicle size && type"
		Me._lblLabel_17.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.ToolTip1.SetToolTip(Me._lblLabel_17, "Enter the container/vehicle site and type.")
		'
		'_lblLabel_16
		'
		Me._lblLabel_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_16.Location = New System.Drawing.Point(726, 80)
		Me._lblLabel_16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_16.Name = "_lblLabel_16"
		Me._lblLabel_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_16.Size = New System.Drawing.Size(126, 26)
		Me._lblLabel_16.TabIndex = 85
		Me._lblLabel_16.Text = "17................"
		'
		'_lblLabel_15
		'
		Me._lblLabel_15.AutoSize = True
		Me._lblLabel_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_15.Font = New System.Drawing.Font("Arial", 8.0!)
		Me._lblLabel_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_15.Location = New System.Drawing.Point(974, 32)
		Me._lblLabel_15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_15.Name = "_lblLabel_15"
		Me._lblLabel_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_15.Size = New System.Drawing.Size(157, 25)
		Me._lblLabel_15.TabIndex = 84
		Me._lblLabel_15.Tag = "7"
		Me._lblLabel_15.Text = "Seal number(s)"
		Me._lblLabel_15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_14
		'
		Me._lblLabel_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_14.Location = New System.Drawing.Point(726, 32)
		Me._lblLabel_14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_14.Name = "_lblLabel_14"
		Me._lblLabel_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_14.Size = New System.Drawing.Size(250, 26)
		Me._lblLabel_14.TabIndex = 83
		Me._lblLabel_14.Text = "16...................................."
		'
		'_lblLabel_13
		'
		Me._lblLabel_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_13.Location = New System.Drawing.Point(75, 332)
		Me._lblLabel_13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_13.Name = "_lblLabel_13"
		Me._lblLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_13.Size = New System.Drawing.Size(289, 74)
		Me._lblLabel_13.TabIndex = 82
		Me._lblLabel_13.Tag = "6"
		Me._lblLabel_13.Text = "Container identification No. / vehicle registration No."
		Me._lblLabel_13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_12
		'
		Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_12.Location = New System.Drawing.Point(34, 332)
		Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_12.Name = "_lblLabel_12"
		Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_12.Size = New System.Drawing.Size(46, 26)
		Me._lblLabel_12.TabIndex = 81
		Me._lblLabel_12.Text = "15.."
		'
		'_lblLabel_11
		'
		Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_11.Location = New System.Drawing.Point(34, 280)
		Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_11.Name = "_lblLabel_11"
		Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_11.Size = New System.Drawing.Size(202, 26)
		Me._lblLabel_11.TabIndex = 80
		Me._lblLabel_11.Text = "13............................"
		'
		'_lblLabel_10
		'
		Me._lblLabel_10.AutoSize = True
		Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_10.Location = New System.Drawing.Point(248, 280)
		Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_10.Name = "_lblLabel_10"
		Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_10.Size = New System.Drawing.Size(120, 25)
		Me._lblLabel_10.TabIndex = 79
		Me._lblLabel_10.Tag = "5"
		Me._lblLabel_10.Text = "Destination"
		Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_9
		'
		Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_9.Location = New System.Drawing.Point(34, 228)
		Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_9.Name = "_lblLabel_9"
		Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_9.Size = New System.Drawing.Size(90, 26)
		Me._lblLabel_9.TabIndex = 78
		Me._lblLabel_9.Text = "12..........."
		'
		'_lblLabel_8
		'
		Me._lblLabel_8.AutoSize = True
		Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_8.Location = New System.Drawing.Point(130, 228)
		Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_8.Name = "_lblLabel_8"
		Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_8.Size = New System.Drawing.Size(235, 25)
		Me._lblLabel_8.TabIndex = 77
		Me._lblLabel_8.Tag = "4"
		Me._lblLabel_8.Text = "Port/place of discharge"
		Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_7
		'
		Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_7.Location = New System.Drawing.Point(36, 180)
		Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_7.Name = "_lblLabel_7"
		Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_7.Size = New System.Drawing.Size(110, 26)
		Me._lblLabel_7.TabIndex = 76
		Me._lblLabel_7.Text = "11.............."
		'
		'_lblLabel_6
		'
		Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_6.Location = New System.Drawing.Point(34, 128)
		Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_6.Name = "_lblLabel_6"
		Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_6.Size = New System.Drawing.Size(58, 26)
		Me._lblLabel_6.TabIndex = 75
		Me._lblLabel_6.Text = "10......"
		'
		'_lblLabel_5
		'
		Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_5.Location = New System.Drawing.Point(40, 80)
		Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_5.Name = "_lblLabel_5"
		Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_5.Size = New System.Drawing.Size(28, 26)
		Me._lblLabel_5.TabIndex = 74
		Me._lblLabel_5.Text = "5.."
		'
		'_lblLabel_4
		'
		Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_4.Location = New System.Drawing.Point(40, 32)
		Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_4.Name = "_lblLabel_4"
		Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_4.Size = New System.Drawing.Size(28, 26)
		Me._lblLabel_4.TabIndex = 73
		Me._lblLabel_4.Text = "2.."
		'
		'_lblLabel_3
		'
		Me._lblLabel_3.AutoSize = True
		Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_3.Location = New System.Drawing.Point(158, 180)
		Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_3.Name = "_lblLabel_3"
		Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_3.Size = New System.Drawing.Size(211, 25)
		Me._lblLabel_3.TabIndex = 72
		Me._lblLabel_3.Tag = "3"
		Me._lblLabel_3.Text = "Port/place of loading"
		Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_2
		'
		Me._lblLabel_2.AutoSize = True
		Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_2.Location = New System.Drawing.Point(108, 128)
		Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_2.Name = "_lblLabel_2"
		Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_2.Size = New System.Drawing.Size(257, 25)
		Me._lblLabel_2.TabIndex = 71
		Me._lblLabel_2.Tag = "2"
		Me._lblLabel_2.Text = "Vessel/flight No. and date"
		Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_1
		'
		Me._lblLabel_1.AutoSize = True
		Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_1.Location = New System.Drawing.Point(64, 80)
		Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_1.Name = "_lblLabel_1"
		Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_1.Size = New System.Drawing.Size(288, 25)
		Me._lblLabel_1.TabIndex = 70
		Me._lblLabel_1.Tag = "1"
		Me._lblLabel_1.Text = "Freight forwarder's reference"
		Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblLabel_0
		'
		Me._lblLabel_0.AutoSize = True
		Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLabel_0.Location = New System.Drawing.Point(82, 32)
		Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
		Me._lblLabel_0.Name = "_lblLabel_0"
		Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabel_0.Size = New System.Drawing.Size(281, 25)
		Me._lblLabel_0.TabIndex = 69
		Me._lblLabel_0.Tag = "0"
		Me._lblLabel_0.Text = "Transport document number"
		Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmMultiModal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.ClientSize = New System.Drawing.Size(1506, 558)
		Me.Controls.Add(Me.cmdAddBasic)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.txtMulti2)
		Me.Controls.Add(Me.txtMulti5)
		Me.Controls.Add(Me.txtMulti10)
		Me.Controls.Add(Me.txtMulti11)
		Me.Controls.Add(Me.txtMulti12)
		Me.Controls.Add(Me.txtMulti13)
		Me.Controls.Add(Me.txtMulti15)
		Me.Controls.Add(Me.txtMulti16)
		Me.Controls.Add(Me.txtMulti17)
		Me.Controls.Add(Me.txtMulti18)
		Me.Controls.Add(Me.txtMulti19)
		Me.Controls.Add(Me.txtMulti201)
		Me.Controls.Add(Me.txtMulti202)
		Me.Controls.Add(Me.txtMulti203)
		Me.Controls.Add(Me.txtMulti211)
		Me.Controls.Add(Me.txtMulti212)
		Me.Controls.Add(Me._lblLabel_28)
		Me.Controls.Add(Me._lblLabel_27)
		Me.Controls.Add(Me._lblLabel_26)
		Me.Controls.Add(Me._lblLabel_25)
		Me.Controls.Add(Me._lblLabel_24)
		Me.Controls.Add(Me._lblLabel_23)
		Me.Controls.Add(Me._lblLabel_22)
		Me.Controls.Add(Me._lblLabel_21)
		Me.Controls.Add(Me._lblLabel_20)
		Me.Controls.Add(Me._lblLabel_19)
		Me.Controls.Add(Me._lblLabel_18)
		Me.Controls.Add(Me._lblLabel_17)
		Me.Controls.Add(Me._lblLabel_16)
		Me.Controls.Add(Me._lblLabel_15)
		Me.Controls.Add(Me._lblLabel_14)
		Me.Controls.Add(Me._lblLabel_13)
		Me.Controls.Add(Me._lblLabel_12)
		Me.Controls.Add(Me._lblLabel_11)
		Me.Controls.Add(Me._lblLabel_10)
		Me.Controls.Add(Me._lblLabel_9)
		Me.Controls.Add(Me._lblLabel_8)
		Me.Controls.Add(Me._lblLabel_7)
		Me.Controls.Add(Me._lblLabel_6)
		Me.Controls.Add(Me._lblLabel_5)
		Me.Controls.Add(Me._lblLabel_4)
		Me.Controls.Add(Me._lblLabel_3)
		Me.Controls.Add(Me._lblLabel_2)
		Me.Controls.Add(Me._lblLabel_1)
		Me.Controls.Add(Me._lblLabel_0)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Margin = New System.Windows.Forms.Padding(6)
		Me.Name = "frmMultiModal"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Multimodal Dangerous Goods Form (Additional  Fields)"
		Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents cmdAddBasic As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents txtMulti2 As CyleNix.ctlTextBox
	Public WithEvents txtMulti5 As CyleNix.ctlTextBox
	Public WithEvents txtMulti10 As CyleNix.ctlTextBox
	Public WithEvents txtMulti11 As CyleNix.ctlTextBox
	Public WithEvents txtMulti12 As CyleNix.ctlTextBox
	Public WithEvents txtMulti13 As CyleNix.ctlTextBox
	Public WithEvents txtMulti15 As CyleNix.ctlTextBox
	Public WithEvents txtMulti16 As CyleNix.ctlTextBox
	Public WithEvents txtMulti17 As CyleNix.ctlTextBox
	Public WithEvents txtMulti18 As CyleNix.ctlTextBox
	Public WithEvents txtMulti19 As CyleNix.ctlTextBox
	Public WithEvents txtMulti201 As CyleNix.ctlTextBox
	Public WithEvents txtMulti202 As CyleNix.ctlTextBox
	Public WithEvents txtMulti203 As CyleNix.ctlTextBox
	Public WithEvents txtMulti211 As CyleNix.ctlTextBox
	Public WithEvents txtMulti212 As CyleNix.ctlTextBox
	Public WithEvents _lblLabel_28 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_27 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_26 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_25 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_24 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_23 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_22 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_21 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_20 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_19 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_18 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_17 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_16 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_15 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_14 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_13 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
#End Region
End Class
