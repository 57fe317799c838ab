<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFedExAirBill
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _fraFrame_4 As System.Windows.Forms.Panel
    Public WithEvents dteExpDate As CyleNix.ctlDateBox
    Public WithEvents dblTotalPackages As CyleNix.ctlDoubleBox
    Public WithEvents txtPaymentNum As CyleNix.ctlTextBox
    Public WithEvents _optPayment_5 As System.Windows.Forms.RadioButton
    Public WithEvents _optPayment_4 As System.Windows.Forms.RadioButton
    Public WithEvents _optPayment_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optPayment_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optPayment_1 As System.Windows.Forms.RadioButton
    Public WithEvents dblTotalWeight As CyleNix.ctlDoubleBox
    Public WithEvents dblTotalValue As CyleNix.ctlDoubleBox
    Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
    Public WithEvents lblTotalWeight As System.Windows.Forms.Label
    Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
	Public WithEvents _Line1_2 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
	Public WithEvents _Line1_1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_3 As System.Windows.Forms.Panel
    Public WithEvents _fraFrame_5 As System.Windows.Forms.Panel
    Public WithEvents _optDG_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optDG_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optDG_1 As System.Windows.Forms.RadioButton
    Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
    Public WithEvents _optSpecHandling_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optSpecHandling_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optSpecHandling_3 As System.Windows.Forms.RadioButton
	Public WithEvents _Line1_7 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_2 As System.Windows.Forms.Panel
    Public WithEvents _optPackType_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackType_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Public WithEvents _Line1_6 As System.Windows.Forms.Label
    Public WithEvents _fraFrame_0 As System.Windows.Forms.Panel
    Public WithEvents _optPackageService_6 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_7 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_8 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_5 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_4 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optPackageService_1 As System.Windows.Forms.RadioButton
    Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Public WithEvents _Line1_4 As System.Windows.Forms.Label
    Public WithEvents _Line1_0 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFedExAirBill))
        Me._fraFrame_4 = New System.Windows.Forms.Panel()
        Me.dteExpDate = New CyleNix.ctlDateBox()
        Me.dblTotalPackages = New CyleNix.ctlDoubleBox()
        Me.txtPaymentNum = New CyleNix.ctlTextBox()
        Me._optPayment_5 = New System.Windows.Forms.RadioButton()
        Me._optPayment_4 = New System.Windows.Forms.RadioButton()
        Me._optPayment_3 = New System.Windows.Forms.RadioButton()
        Me._optPayment_2 = New System.Windows.Forms.RadioButton()
        Me._optPayment_1 = New System.Windows.Forms.RadioButton()
        Me.dblTotalWeight = New CyleNix.ctlDoubleBox()
        Me.dblTotalValue = New CyleNix.ctlDoubleBox()
        Me._lblLabel_12 = New System.Windows.Forms.Label()
        Me.lblTotalWeight = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._Line1_2 = New System.Windows.Forms.Label()
        Me._lblLabel_11 = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._Line1_1 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me._fraFrame_3 = New System.Windows.Forms.Panel()
        Me._fraFrame_5 = New System.Windows.Forms.Panel()
        Me._optDG_3 = New System.Windows.Forms.RadioButton()
        Me._optDG_2 = New System.Windows.Forms.RadioButton()
        Me._optDG_1 = New System.Windows.Forms.RadioButton()
        Me._lblLabel_9 = New System.Windows.Forms.Label()
        Me._optSpecHandling_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecHandling_2 = New System.Windows.Forms.RadioButton()
        Me._optSpecHandling_3 = New System.Windows.Forms.RadioButton()
        Me._Line1_7 = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me._fraFrame_2 = New System.Windows.Forms.Panel()
        Me._optPackType_3 = New System.Windows.Forms.RadioButton()
        Me._optPackType_2 = New System.Windows.Forms.RadioButton()
        Me._optPackType_1 = New System.Windows.Forms.RadioButton()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me._Line1_6 = New System.Windows.Forms.Label()
        Me._fraFrame_0 = New System.Windows.Forms.Panel()
        Me._optPackageService_6 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_7 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_8 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_5 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_4 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_3 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_2 = New System.Windows.Forms.RadioButton()
        Me._optPackageService_1 = New System.Windows.Forms.RadioButton()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._Line1_4 = New System.Windows.Forms.Label()
        Me._Line1_0 = New System.Windows.Forms.Label()
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._fraFrame_4.SuspendLayout()
        Me._fraFrame_3.SuspendLayout()
        Me._fraFrame_5.SuspendLayout()
        Me._fraFrame_2.SuspendLayout()
        Me._fraFrame_0.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_fraFrame_4
        '
        Me._fraFrame_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._fraFrame_4.Controls.Add(Me.dteExpDate)
        Me._fraFrame_4.Controls.Add(Me.dblTotalPackages)
        Me._fraFrame_4.Controls.Add(Me.txtPaymentNum)
        Me._fraFrame_4.Controls.Add(Me._optPayment_5)
        Me._fraFrame_4.Controls.Add(Me._optPayment_4)
        Me._fraFrame_4.Controls.Add(Me._optPayment_3)
        Me._fraFrame_4.Controls.Add(Me._optPayment_2)
        Me._fraFrame_4.Controls.Add(Me._optPayment_1)
        Me._fraFrame_4.Controls.Add(Me.dblTotalWeight)
        Me._fraFrame_4.Controls.Add(Me.dblTotalValue)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_12)
        Me._fraFrame_4.Controls.Add(Me.lblTotalWeight)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_5)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_4)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_3)
        Me._fraFrame_4.Controls.Add(Me._Line1_2)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_11)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_2)
        Me._fraFrame_4.Controls.Add(Me._Line1_1)
        Me._fraFrame_4.Controls.Add(Me._lblLabel_1)
        Me._fraFrame_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_4.Location = New System.Drawing.Point(0, 598)
        Me._fraFrame_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_4.Name = "_fraFrame_4"
        Me._fraFrame_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_4.Size = New System.Drawing.Size(946, 218)
        Me._fraFrame_4.TabIndex = 53
        '
        'dteExpDate
        '
        Me.dteExpDate.HourFormat = CyleNix.ctlDateBox.HourFormatType.hh24
        Me.dteExpDate.Location = New System.Drawing.Point(744, 88)
        Me.dteExpDate.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.dteExpDate.MinuteChange = 0
        Me.dteExpDate.MouseIcon = System.Windows.Forms.Cursors.IBeam
        Me.dteExpDate.Name = "dteExpDate"
        Me.dteExpDate.SelLength = 0
        Me.dteExpDate.SelStart = 0
        Me.dteExpDate.SelText = ""
        Me.dteExpDate.ShowCentury = False
        Me.dteExpDate.ShowDateDrop = True
        Me.dteExpDate.ShowSpinner = True
        Me.dteExpDate.ShowTime = False
        Me.dteExpDate.Size = New System.Drawing.Size(194, 32)
        Me.dteExpDate.TabIndex = 20
        Me.dteExpDate.ToolTip = ""
        Me.dteExpDate.UseAMPM = False
        Me.dteExpDate.Value = New Date(CType(0, Long))
        '
        'dblTotalPackages
        '
        Me.dblTotalPackages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblTotalPackages.CustomFormat = ""
        Me.dblTotalPackages.DecimalPlaces = 0
        Me.dblTotalPackages.FillColor = System.Drawing.SystemColors.Window
        Me.dblTotalPackages.FocusSelect = False
        Me.dblTotalPackages.Location = New System.Drawing.Point(80, 168)
        Me.dblTotalPackages.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.dblTotalPackages.MaxValue = 0.0R
        Me.dblTotalPackages.MinValue = 0.0R
        Me.dblTotalPackages.MoneyFormat = False
        Me.dblTotalPackages.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblTotalPackages.Name = "dblTotalPackages"
        Me.dblTotalPackages.SelText = ""
        Me.dblTotalPackages.Size = New System.Drawing.Size(178, 32)
        Me.dblTotalPackages.Spin = CyleNix.clsControls.SpinType.stIntegerSpin
        Me.dblTotalPackages.SpinChange = 1.0R
        Me.dblTotalPackages.TabIndex = 21
        Me.dblTotalPackages.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblTotalPackages.ToolTip = ""
        Me.dblTotalPackages.Value = 0.0R
        '
        'txtPaymentNum
        '
        Me.txtPaymentNum.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPaymentNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPaymentNum.CaseStyle = CyleNix.ctlTextBox.CaseStyleType.csAnyCase
        Me.txtPaymentNum.CharacterTable = ""
        Me.txtPaymentNum.FillChar = "_"
        Me.txtPaymentNum.FocusSelect = False
        Me.txtPaymentNum.Location = New System.Drawing.Point(336, 88)
        Me.txtPaymentNum.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtPaymentNum.Mask = ""
        Me.txtPaymentNum.MaskChars = Nothing
        Me.txtPaymentNum.MaxCharacters = 0
        Me.txtPaymentNum.MaxLength = 0
        Me.txtPaymentNum.MultiLine = False
        Me.txtPaymentNum.Name = "txtPaymentNum"
        Me.txtPaymentNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPaymentNum.SelLength = 0
        Me.txtPaymentNum.SelStart = 0
        Me.txtPaymentNum.SelText = ""
        Me.txtPaymentNum.Size = New System.Drawing.Size(298, 32)
        Me.txtPaymentNum.TabIndex = 19
        Me.txtPaymentNum.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtPaymentNum.TextLength = 0
        Me.txtPaymentNum.TextRaw = ""
        Me.txtPaymentNum.ToolTip = ""
        Me.txtPaymentNum.UseFillChar = False
        '
        '_optPayment_5
        '
        Me._optPayment_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPayment_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPayment_5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPayment_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPayment_5.Location = New System.Drawing.Point(616, 48)
        Me._optPayment_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPayment_5.Name = "_optPayment_5"
        Me._optPayment_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPayment_5.Size = New System.Drawing.Size(162, 28)
        Me._optPayment_5.TabIndex = 18
        Me._optPayment_5.TabStop = True
        Me._optPayment_5.Tag = "7"
        Me._optPayment_5.Text = "Cash/Check"
        Me._optPayment_5.UseVisualStyleBackColor = False
        '
        '_optPayment_4
        '
        Me._optPayment_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPayment_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPayment_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPayment_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPayment_4.Location = New System.Drawing.Point(448, 48)
        Me._optPayment_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPayment_4.Name = "_optPayment_4"
        Me._optPayment_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPayment_4.Size = New System.Drawing.Size(146, 28)
        Me._optPayment_4.TabIndex = 17
        Me._optPayment_4.TabStop = True
        Me._optPayment_4.Tag = "7"
        Me._optPayment_4.Text = "Credit Card"
        Me._optPayment_4.UseVisualStyleBackColor = False
        '
        '_optPayment_3
        '
        Me._optPayment_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPayment_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPayment_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPayment_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPayment_3.Location = New System.Drawing.Point(288, 48)
        Me._optPayment_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPayment_3.Name = "_optPayment_3"
        Me._optPayment_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPayment_3.Size = New System.Drawing.Size(146, 28)
        Me._optPayment_3.TabIndex = 16
        Me._optPayment_3.TabStop = True
        Me._optPayment_3.Tag = "7"
        Me._optPayment_3.Text = "Third Party"
        Me._optPayment_3.UseVisualStyleBackColor = False
        '
        '_optPayment_2
        '
        Me._optPayment_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPayment_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPayment_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPayment_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPayment_2.Location = New System.Drawing.Point(144, 48)
        Me._optPayment_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPayment_2.Name = "_optPayment_2"
        Me._optPayment_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPayment_2.Size = New System.Drawing.Size(130, 28)
        Me._optPayment_2.TabIndex = 15
        Me._optPayment_2.TabStop = True
        Me._optPayment_2.Tag = "7"
        Me._optPayment_2.Text = "Recipient"
        Me._optPayment_2.UseVisualStyleBackColor = False
        '
        '_optPayment_1
        '
        Me._optPayment_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPayment_1.Checked = True
        Me._optPayment_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPayment_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPayment_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPayment_1.Location = New System.Drawing.Point(16, 48)
        Me._optPayment_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPayment_1.Name = "_optPayment_1"
        Me._optPayment_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPayment_1.Size = New System.Drawing.Size(114, 28)
        Me._optPayment_1.TabIndex = 14
        Me._optPayment_1.TabStop = True
        Me._optPayment_1.Tag = "7"
        Me._optPayment_1.Text = "Sender"
        Me._optPayment_1.UseVisualStyleBackColor = False
        '
        'dblTotalWeight
        '
        Me.dblTotalWeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblTotalWeight.CustomFormat = ""
        Me.dblTotalWeight.DecimalPlaces = 0
        Me.dblTotalWeight.FillColor = System.Drawing.SystemColors.Window
        Me.dblTotalWeight.FocusSelect = False
        Me.dblTotalWeight.Location = New System.Drawing.Point(384, 168)
        Me.dblTotalWeight.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.dblTotalWeight.MaxValue = 0.0R
        Me.dblTotalWeight.MinValue = 0.0R
        Me.dblTotalWeight.MoneyFormat = False
        Me.dblTotalWeight.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblTotalWeight.Name = "dblTotalWeight"
        Me.dblTotalWeight.SelText = ""
        Me.dblTotalWeight.Size = New System.Drawing.Size(178, 32)
        Me.dblTotalWeight.Spin = CyleNix.clsControls.SpinType.stIntegerSpin
        Me.dblTotalWeight.SpinChange = 1.0R
        Me.dblTotalWeight.TabIndex = 22
        Me.dblTotalWeight.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblTotalWeight.ToolTip = ""
        Me.dblTotalWeight.Value = 0.0R
        '
        'dblTotalValue
        '
        Me.dblTotalValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dblTotalValue.CustomFormat = ""
        Me.dblTotalValue.DecimalPlaces = 0
        Me.dblTotalValue.FillColor = System.Drawing.SystemColors.Window
        Me.dblTotalValue.FocusSelect = False
        Me.dblTotalValue.Location = New System.Drawing.Point(696, 168)
        Me.dblTotalValue.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.dblTotalValue.MaxValue = 0.0R
        Me.dblTotalValue.MinValue = 0.0R
        Me.dblTotalValue.MoneyFormat = False
        Me.dblTotalValue.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.dblTotalValue.Name = "dblTotalValue"
        Me.dblTotalValue.SelText = ""
        Me.dblTotalValue.Size = New System.Drawing.Size(170, 32)
        Me.dblTotalValue.Spin = CyleNix.clsControls.SpinType.stIntegerSpin
        Me.dblTotalValue.SpinChange = 1.0R
        Me.dblTotalValue.TabIndex = 23
        Me.dblTotalValue.TextColor = System.Drawing.SystemColors.WindowText
        Me.dblTotalValue.ToolTip = ""
        Me.dblTotalValue.Value = 0.0R
        '
        '_lblLabel_12
        '
        Me._lblLabel_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_12.Location = New System.Drawing.Point(640, 96)
        Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_12.Name = "_lblLabel_12"
        Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_12.Size = New System.Drawing.Size(98, 26)
        Me._lblLabel_12.TabIndex = 46
        Me._lblLabel_12.Tag = "8"
        Me._lblLabel_12.Text = "Exp Date"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalWeight
        '
        Me.lblTotalWeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalWeight.Location = New System.Drawing.Point(568, 176)
        Me.lblTotalWeight.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTotalWeight.Name = "lblTotalWeight"
        Me.lblTotalWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalWeight.Size = New System.Drawing.Size(42, 26)
        Me.lblTotalWeight.TabIndex = 45
        Me.lblTotalWeight.Text = "kg"
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_5.Location = New System.Drawing.Point(632, 136)
        Me._lblLabel_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(306, 26)
        Me._lblLabel_5.TabIndex = 41
        Me._lblLabel_5.Tag = "11"
        Me._lblLabel_5.Text = "Total Declared Value"
        Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(320, 136)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(306, 26)
        Me._lblLabel_4.TabIndex = 40
        Me._lblLabel_4.Tag = "10"
        Me._lblLabel_4.Text = "Total Weight"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(16, 136)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(306, 26)
        Me._lblLabel_3.TabIndex = 39
        Me._lblLabel_3.Tag = "9"
        Me._lblLabel_3.Text = "Total Packages"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Line1_2
        '
        Me._Line1_2.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line1_2.Location = New System.Drawing.Point(0, 216)
        Me._Line1_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_2.Name = "_Line1_2"
        Me._Line1_2.Size = New System.Drawing.Size(946, 2)
        Me._Line1_2.TabIndex = 47
        '
        '_lblLabel_11
        '
        Me._lblLabel_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_11.Location = New System.Drawing.Point(16, 96)
        Me._lblLabel_11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_11.Name = "_lblLabel_11"
        Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_11.Size = New System.Drawing.Size(330, 26)
        Me._lblLabel_11.TabIndex = 38
        Me._lblLabel_11.Tag = "8"
        Me._lblLabel_11.Text = "FedEx Acct No / Credit Card No."
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(136, 8)
        Me._lblLabel_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(82, 26)
        Me._lblLabel_2.TabIndex = 37
        Me._lblLabel_2.Text = "Bill to:"
        '
        '_Line1_1
        '
        Me._Line1_1.BackColor = System.Drawing.Color.Red
        Me._Line1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_1.ForeColor = System.Drawing.Color.Black
        Me._Line1_1.Location = New System.Drawing.Point(0, 0)
        Me._Line1_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.Size = New System.Drawing.Size(944, 0)
        Me._Line1_1.TabIndex = 48
        Me._Line1_1.Text = "_Line1_1"
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(130, 26)
        Me._lblLabel_1.TabIndex = 36
        Me._lblLabel_1.Tag = "7"
        Me._lblLabel_1.Text = "7 Payment"
        '
        '_fraFrame_3
        '
        Me._fraFrame_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._fraFrame_3.Controls.Add(Me._fraFrame_5)
        Me._fraFrame_3.Controls.Add(Me._optSpecHandling_1)
        Me._fraFrame_3.Controls.Add(Me._optSpecHandling_2)
        Me._fraFrame_3.Controls.Add(Me._optSpecHandling_3)
        Me._fraFrame_3.Controls.Add(Me._Line1_7)
        Me._fraFrame_3.Controls.Add(Me._lblLabel_8)
        Me._fraFrame_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_3.Location = New System.Drawing.Point(0, 438)
        Me._fraFrame_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_3.Name = "_fraFrame_3"
        Me._fraFrame_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_3.Size = New System.Drawing.Size(946, 162)
        Me._fraFrame_3.TabIndex = 52
        '
        '_fraFrame_5
        '
        Me._fraFrame_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._fraFrame_5.Controls.Add(Me._optDG_3)
        Me._fraFrame_5.Controls.Add(Me._optDG_2)
        Me._fraFrame_5.Controls.Add(Me._optDG_1)
        Me._fraFrame_5.Controls.Add(Me._lblLabel_9)
        Me._fraFrame_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_5.Location = New System.Drawing.Point(8, 80)
        Me._fraFrame_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_5.Name = "_fraFrame_5"
        Me._fraFrame_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_5.Size = New System.Drawing.Size(946, 58)
        Me._fraFrame_5.TabIndex = 42
        '
        '_optDG_3
        '
        Me._optDG_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optDG_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDG_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDG_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDG_3.Location = New System.Drawing.Point(472, 32)
        Me._optDG_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optDG_3.Name = "_optDG_3"
        Me._optDG_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDG_3.Size = New System.Drawing.Size(434, 28)
        Me._optDG_3.TabIndex = 13
        Me._optDG_3.TabStop = True
        Me._optDG_3.Tag = "5"
        Me._optDG_3.Text = "Yes (Shippers Declaration not required)"
        Me._optDG_3.UseVisualStyleBackColor = False
        '
        '_optDG_2
        '
        Me._optDG_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optDG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDG_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDG_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDG_2.Location = New System.Drawing.Point(88, 32)
        Me._optDG_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optDG_2.Name = "_optDG_2"
        Me._optDG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDG_2.Size = New System.Drawing.Size(378, 28)
        Me._optDG_2.TabIndex = 12
        Me._optDG_2.TabStop = True
        Me._optDG_2.Tag = "5"
        Me._optDG_2.Text = "Yes (Shippers Declaration required)"
        Me._optDG_2.UseVisualStyleBackColor = False
        '
        '_optDG_1
        '
        Me._optDG_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optDG_1.Checked = True
        Me._optDG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDG_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDG_1.Location = New System.Drawing.Point(8, 32)
        Me._optDG_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optDG_1.Name = "_optDG_1"
        Me._optDG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDG_1.Size = New System.Drawing.Size(76, 28)
        Me._optDG_1.TabIndex = 10
        Me._optDG_1.TabStop = True
        Me._optDG_1.Tag = "5"
        Me._optDG_1.Text = "No"
        Me._optDG_1.UseVisualStyleBackColor = False
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_9.Location = New System.Drawing.Point(0, 0)
        Me._lblLabel_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(482, 26)
        Me._lblLabel_9.TabIndex = 43
        Me._lblLabel_9.Tag = "5"
        Me._lblLabel_9.Text = "Does this shipment contain dangerous goods?"
        '
        '_optSpecHandling_1
        '
        Me._optSpecHandling_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optSpecHandling_1.Checked = True
        Me._optSpecHandling_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecHandling_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecHandling_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSpecHandling_1.Location = New System.Drawing.Point(16, 48)
        Me._optSpecHandling_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optSpecHandling_1.Name = "_optSpecHandling_1"
        Me._optSpecHandling_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecHandling_1.Size = New System.Drawing.Size(306, 28)
        Me._optSpecHandling_1.TabIndex = 8
        Me._optSpecHandling_1.TabStop = True
        Me._optSpecHandling_1.Tag = "4"
        Me._optSpecHandling_1.Text = "Saturday Delivery"
        Me._optSpecHandling_1.UseVisualStyleBackColor = False
        '
        '_optSpecHandling_2
        '
        Me._optSpecHandling_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optSpecHandling_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecHandling_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecHandling_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSpecHandling_2.Location = New System.Drawing.Point(320, 48)
        Me._optSpecHandling_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optSpecHandling_2.Name = "_optSpecHandling_2"
        Me._optSpecHandling_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecHandling_2.Size = New System.Drawing.Size(306, 28)
        Me._optSpecHandling_2.TabIndex = 9
        Me._optSpecHandling_2.TabStop = True
        Me._optSpecHandling_2.Tag = "4"
        Me._optSpecHandling_2.Text = "HOLD Weekday at FedEx"
        Me._optSpecHandling_2.UseVisualStyleBackColor = False
        '
        '_optSpecHandling_3
        '
        Me._optSpecHandling_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optSpecHandling_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecHandling_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecHandling_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSpecHandling_3.Location = New System.Drawing.Point(632, 48)
        Me._optSpecHandling_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optSpecHandling_3.Name = "_optSpecHandling_3"
        Me._optSpecHandling_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecHandling_3.Size = New System.Drawing.Size(306, 28)
        Me._optSpecHandling_3.TabIndex = 11
        Me._optSpecHandling_3.TabStop = True
        Me._optSpecHandling_3.Tag = "4"
        Me._optSpecHandling_3.Text = "HOLD Saturday at FedEx"
        Me._optSpecHandling_3.UseVisualStyleBackColor = False
        '
        '_Line1_7
        '
        Me._Line1_7.BackColor = System.Drawing.Color.Red
        Me._Line1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_7.ForeColor = System.Drawing.Color.Black
        Me._Line1_7.Location = New System.Drawing.Point(0, 0)
        Me._Line1_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_7.Name = "_Line1_7"
        Me._Line1_7.Size = New System.Drawing.Size(944, 0)
        Me._Line1_7.TabIndex = 43
        Me._Line1_7.Text = "_Line1_7"
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(354, 26)
        Me._lblLabel_8.TabIndex = 34
        Me._lblLabel_8.Tag = "4"
        Me._lblLabel_8.Text = "6 Special Handling"
        '
        '_fraFrame_2
        '
        Me._fraFrame_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._fraFrame_2.Controls.Add(Me._optPackType_3)
        Me._fraFrame_2.Controls.Add(Me._optPackType_2)
        Me._fraFrame_2.Controls.Add(Me._optPackType_1)
        Me._fraFrame_2.Controls.Add(Me._lblLabel_7)
        Me._fraFrame_2.Controls.Add(Me._Line1_6)
        Me._fraFrame_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_2.Location = New System.Drawing.Point(0, 350)
        Me._fraFrame_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_2.Name = "_fraFrame_2"
        Me._fraFrame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_2.Size = New System.Drawing.Size(946, 90)
        Me._fraFrame_2.TabIndex = 51
        '
        '_optPackType_3
        '
        Me._optPackType_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackType_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackType_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackType_3.Location = New System.Drawing.Point(632, 48)
        Me._optPackType_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackType_3.Name = "_optPackType_3"
        Me._optPackType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackType_3.Size = New System.Drawing.Size(306, 28)
        Me._optPackType_3.TabIndex = 7
        Me._optPackType_3.TabStop = True
        Me._optPackType_3.Tag = "3"
        Me._optPackType_3.Text = "Other"
        Me._optPackType_3.UseVisualStyleBackColor = False
        '
        '_optPackType_2
        '
        Me._optPackType_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackType_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackType_2.Location = New System.Drawing.Point(320, 48)
        Me._optPackType_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackType_2.Name = "_optPackType_2"
        Me._optPackType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackType_2.Size = New System.Drawing.Size(306, 28)
        Me._optPackType_2.TabIndex = 6
        Me._optPackType_2.TabStop = True
        Me._optPackType_2.Tag = "3"
        Me._optPackType_2.Text = "FedEx Pak"
        Me._optPackType_2.UseVisualStyleBackColor = False
        '
        '_optPackType_1
        '
        Me._optPackType_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackType_1.Checked = True
        Me._optPackType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackType_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackType_1.Location = New System.Drawing.Point(16, 48)
        Me._optPackType_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackType_1.Name = "_optPackType_1"
        Me._optPackType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackType_1.Size = New System.Drawing.Size(306, 28)
        Me._optPackType_1.TabIndex = 5
        Me._optPackType_1.TabStop = True
        Me._optPackType_1.Tag = "3"
        Me._optPackType_1.Text = "FedEx Envelope"
        Me._optPackType_1.UseVisualStyleBackColor = False
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(354, 26)
        Me._lblLabel_7.TabIndex = 32
        Me._lblLabel_7.Tag = "3"
        Me._lblLabel_7.Text = "5 Packaging"
        '
        '_Line1_6
        '
        Me._Line1_6.BackColor = System.Drawing.Color.Red
        Me._Line1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_6.ForeColor = System.Drawing.Color.Black
        Me._Line1_6.Location = New System.Drawing.Point(0, 0)
        Me._Line1_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_6.Name = "_Line1_6"
        Me._Line1_6.Size = New System.Drawing.Size(944, 0)
        Me._Line1_6.TabIndex = 33
        Me._Line1_6.Text = "_Line1_6"
        '
        '_fraFrame_0
        '
        Me._fraFrame_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._fraFrame_0.Controls.Add(Me._optPackageService_6)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_7)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_8)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_5)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_4)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_3)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_2)
        Me._fraFrame_0.Controls.Add(Me._optPackageService_1)
        Me._fraFrame_0.Controls.Add(Me._lblLabel_6)
        Me._fraFrame_0.Controls.Add(Me._Line1_4)
        Me._fraFrame_0.Controls.Add(Me._Line1_0)
        Me._fraFrame_0.Controls.Add(Me._lblLabel_0)
        Me._fraFrame_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._fraFrame_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraFrame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraFrame_0.Location = New System.Drawing.Point(0, 142)
        Me._fraFrame_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraFrame_0.Name = "_fraFrame_0"
        Me._fraFrame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraFrame_0.Size = New System.Drawing.Size(946, 210)
        Me._fraFrame_0.TabIndex = 50
        '
        '_optPackageService_6
        '
        Me._optPackageService_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_6.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_6.Location = New System.Drawing.Point(18, 168)
        Me._optPackageService_6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_6.Name = "_optPackageService_6"
        Me._optPackageService_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_6.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_6.TabIndex = 49
        Me._optPackageService_6.TabStop = True
        Me._optPackageService_6.Tag = "2"
        Me._optPackageService_6.Text = "FedEx 1Day Freight"
        Me._optPackageService_6.UseVisualStyleBackColor = False
        '
        '_optPackageService_7
        '
        Me._optPackageService_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_7.Location = New System.Drawing.Point(322, 168)
        Me._optPackageService_7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_7.Name = "_optPackageService_7"
        Me._optPackageService_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_7.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_7.TabIndex = 48
        Me._optPackageService_7.TabStop = True
        Me._optPackageService_7.Tag = "2"
        Me._optPackageService_7.Text = "FedEx 2Day Freight"
        Me._optPackageService_7.UseVisualStyleBackColor = False
        '
        '_optPackageService_8
        '
        Me._optPackageService_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_8.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_8.Location = New System.Drawing.Point(634, 168)
        Me._optPackageService_8.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_8.Name = "_optPackageService_8"
        Me._optPackageService_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_8.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_8.TabIndex = 47
        Me._optPackageService_8.TabStop = True
        Me._optPackageService_8.Tag = "2"
        Me._optPackageService_8.Text = "FedEx 3Day Freight"
        Me._optPackageService_8.UseVisualStyleBackColor = False
        '
        '_optPackageService_5
        '
        Me._optPackageService_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_5.Location = New System.Drawing.Point(320, 80)
        Me._optPackageService_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_5.Name = "_optPackageService_5"
        Me._optPackageService_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_5.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_5.TabIndex = 4
        Me._optPackageService_5.TabStop = True
        Me._optPackageService_5.Tag = "1"
        Me._optPackageService_5.Text = "FedEx Express Saver"
        Me._optPackageService_5.UseVisualStyleBackColor = False
        '
        '_optPackageService_4
        '
        Me._optPackageService_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_4.Location = New System.Drawing.Point(16, 80)
        Me._optPackageService_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_4.Name = "_optPackageService_4"
        Me._optPackageService_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_4.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_4.TabIndex = 3
        Me._optPackageService_4.TabStop = True
        Me._optPackageService_4.Tag = "1"
        Me._optPackageService_4.Text = "FedEx 2Day"
        Me._optPackageService_4.UseVisualStyleBackColor = False
        '
        '_optPackageService_3
        '
        Me._optPackageService_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_3.Location = New System.Drawing.Point(632, 48)
        Me._optPackageService_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_3.Name = "_optPackageService_3"
        Me._optPackageService_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_3.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_3.TabIndex = 2
        Me._optPackageService_3.TabStop = True
        Me._optPackageService_3.Tag = "1"
        Me._optPackageService_3.Text = "FedEx First Overnight"
        Me._optPackageService_3.UseVisualStyleBackColor = False
        '
        '_optPackageService_2
        '
        Me._optPackageService_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_2.Location = New System.Drawing.Point(320, 48)
        Me._optPackageService_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_2.Name = "_optPackageService_2"
        Me._optPackageService_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_2.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_2.TabIndex = 1
        Me._optPackageService_2.TabStop = True
        Me._optPackageService_2.Tag = "1"
        Me._optPackageService_2.Text = "FedEx Standard Overnight"
        Me._optPackageService_2.UseVisualStyleBackColor = False
        '
        '_optPackageService_1
        '
        Me._optPackageService_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._optPackageService_1.Checked = True
        Me._optPackageService_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPackageService_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPackageService_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPackageService_1.Location = New System.Drawing.Point(16, 48)
        Me._optPackageService_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._optPackageService_1.Name = "_optPackageService_1"
        Me._optPackageService_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPackageService_1.Size = New System.Drawing.Size(306, 28)
        Me._optPackageService_1.TabIndex = 0
        Me._optPackageService_1.TabStop = True
        Me._optPackageService_1.Tag = "1"
        Me._optPackageService_1.Text = "FedEx Priority Overnight"
        Me._optPackageService_1.UseVisualStyleBackColor = False
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(8, 128)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(354, 26)
        Me._lblLabel_6.TabIndex = 28
        Me._lblLabel_6.Tag = "2"
        Me._lblLabel_6.Text = "4b Express Freight Service"
        '
        '_Line1_4
        '
        Me._Line1_4.BackColor = System.Drawing.Color.Red
        Me._Line1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_4.ForeColor = System.Drawing.Color.Black
        Me._Line1_4.Location = New System.Drawing.Point(0, 120)
        Me._Line1_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_4.Name = "_Line1_4"
        Me._Line1_4.Size = New System.Drawing.Size(944, 0)
        Me._Line1_4.TabIndex = 50
        Me._Line1_4.Text = "_Line1_4"
        '
        '_Line1_0
        '
        Me._Line1_0.BackColor = System.Drawing.Color.Red
        Me._Line1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Line1_0.ForeColor = System.Drawing.Color.Black
        Me._Line1_0.Location = New System.Drawing.Point(0, 0)
        Me._Line1_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(944, 0)
        Me._Line1_0.TabIndex = 51
        Me._Line1_0.Text = "_Line1_0"
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(354, 26)
        Me._lblLabel_0.TabIndex = 30
        Me._lblLabel_0.Tag = "1"
        Me._lblLabel_0.Text = "4a Express Package Service"
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(752, 830)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(178, 50)
        Me.cmdExit.TabIndex = 49
        Me.cmdExit.Text = "Exit"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(268, 830)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(186, 50)
        Me.cmdPrint.TabIndex = 47
        Me.cmdPrint.Text = "Print"
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 830)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 46
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(460, 830)
        Me.cmdPreview.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(186, 50)
        Me.cmdPreview.TabIndex = 48
        Me.cmdPreview.Text = "Preview/Align"
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.BackColor = System.Drawing.Color.White
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(184, 94)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(586, 34)
        Me._lblLabel_10.TabIndex = 54
        Me._lblLabel_10.Text = "Additional Airbill Information"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(240, -2)
        Me.Image1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(450, 102)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 55
        Me.Image1.TabStop = False
        '
        'frmFedExAirBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(944, 896)
        Me.ControlBox = False
        Me.Controls.Add(Me._fraFrame_4)
        Me.Controls.Add(Me._fraFrame_3)
        Me.Controls.Add(Me._fraFrame_2)
        Me.Controls.Add(Me._fraFrame_0)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me._lblLabel_10)
        Me.Controls.Add(Me.Image1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmFedExAirBill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FedEx USA Airbill"
        Me._fraFrame_4.ResumeLayout(False)
        Me._fraFrame_3.ResumeLayout(False)
        Me._fraFrame_5.ResumeLayout(False)
        Me._fraFrame_2.ResumeLayout(False)
        Me._fraFrame_0.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
