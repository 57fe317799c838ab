<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPapers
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
    Public WithEvents cboCarrier As System.Windows.Forms.ComboBox
    Public WithEvents _optPrint_0 As System.Windows.Forms.RadioButton
    Public WithEvents ctlFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents _optPrint_4 As System.Windows.Forms.RadioButton
    Public WithEvents _optPrint_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optPrint_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optPrint_1 As System.Windows.Forms.RadioButton
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdCheckList As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtEmergencyNum As System.Windows.Forms.RichTextBox
    Public WithEvents txtCompanyOrder As System.Windows.Forms.TextBox
    Public WithEvents txtAirPortDep As System.Windows.Forms.TextBox
    Public WithEvents txtAirportArr As System.Windows.Forms.TextBox
    Public WithEvents txtReferenceNum As System.Windows.Forms.TextBox
    Public WithEvents txtWayBill As System.Windows.Forms.TextBox
    Public WithEvents txtHandling As System.Windows.Forms.RichTextBox
    Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPapers))
        Me.cboCarrier = New System.Windows.Forms.ComboBox()
        Me._optPrint_0 = New System.Windows.Forms.RadioButton()
        Me.ctlFrame1 = New System.Windows.Forms.GroupBox()
        Me._optPrint_4 = New System.Windows.Forms.RadioButton()
        Me._optPrint_3 = New System.Windows.Forms.RadioButton()
        Me._optPrint_2 = New System.Windows.Forms.RadioButton()
        Me._optPrint_1 = New System.Windows.Forms.RadioButton()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdCheckList = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtEmergencyNum = New System.Windows.Forms.RichTextBox()
        Me.txtCompanyOrder = New System.Windows.Forms.TextBox()
        Me.txtAirPortDep = New System.Windows.Forms.TextBox()
        Me.txtAirportArr = New System.Windows.Forms.TextBox()
        Me.txtReferenceNum = New System.Windows.Forms.TextBox()
        Me.txtWayBill = New System.Windows.Forms.TextBox()
        Me.txtHandling = New System.Windows.Forms.RichTextBox()
        Me._lblLabel_0 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctlFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboCarrier
        '
        Me.cboCarrier.BackColor = System.Drawing.SystemColors.Window
        Me.cboCarrier.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCarrier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCarrier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCarrier.Location = New System.Drawing.Point(294, 176)
        Me.cboCarrier.Name = "cboCarrier"
        Me.cboCarrier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCarrier.Size = New System.Drawing.Size(154, 22)
        Me.cboCarrier.TabIndex = 11
        Me.cboCarrier.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.cboCarrier, "Select a carrier for this shipment.")
        '
        '_optPrint_0
        '
        Me._optPrint_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPrint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPrint_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPrint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPrint_0.Location = New System.Drawing.Point(8, 24)
        Me._optPrint_0.Name = "_optPrint_0"
        Me._optPrint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPrint_0.Size = New System.Drawing.Size(153, 29)
        Me._optPrint_0.TabIndex = 0
        Me._optPrint_0.TabStop = True
        Me._optPrint_0.Text = "Report 1"
        Me._optPrint_0.UseVisualStyleBackColor = False
        Me._optPrint_0.Visible = False
        '
        'ctlFrame1
        '
        Me.ctlFrame1.Controls.Add(Me._optPrint_0)
        Me.ctlFrame1.Controls.Add(Me._optPrint_4)
        Me.ctlFrame1.Controls.Add(Me._optPrint_3)
        Me.ctlFrame1.Controls.Add(Me._optPrint_2)
        Me.ctlFrame1.Controls.Add(Me._optPrint_1)
        Me.ctlFrame1.Location = New System.Drawing.Point(14, 12)
        Me.ctlFrame1.Name = "ctlFrame1"
        Me.ctlFrame1.Size = New System.Drawing.Size(165, 185)
        Me.ctlFrame1.TabIndex = 38
        Me.ctlFrame1.TabStop = False
        '
        '_optPrint_4
        '
        Me._optPrint_4.BackColor = System.Drawing.SystemColors.Control
        Me._optPrint_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPrint_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPrint_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPrint_4.Location = New System.Drawing.Point(8, 148)
        Me._optPrint_4.Name = "_optPrint_4"
        Me._optPrint_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPrint_4.Size = New System.Drawing.Size(153, 29)
        Me._optPrint_4.TabIndex = 4
        Me._optPrint_4.TabStop = True
        Me._optPrint_4.Text = "Report 5"
        Me._optPrint_4.UseVisualStyleBackColor = False
        Me._optPrint_4.Visible = False
        '
        '_optPrint_3
        '
        Me._optPrint_3.BackColor = System.Drawing.SystemColors.Control
        Me._optPrint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPrint_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPrint_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPrint_3.Location = New System.Drawing.Point(8, 116)
        Me._optPrint_3.Name = "_optPrint_3"
        Me._optPrint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPrint_3.Size = New System.Drawing.Size(153, 29)
        Me._optPrint_3.TabIndex = 3
        Me._optPrint_3.TabStop = True
        Me._optPrint_3.Text = "Report 4"
        Me._optPrint_3.UseVisualStyleBackColor = False
        Me._optPrint_3.Visible = False
        '
        '_optPrint_2
        '
        Me._optPrint_2.BackColor = System.Drawing.SystemColors.Control
        Me._optPrint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPrint_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPrint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPrint_2.Location = New System.Drawing.Point(8, 88)
        Me._optPrint_2.Name = "_optPrint_2"
        Me._optPrint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPrint_2.Size = New System.Drawing.Size(153, 29)
        Me._optPrint_2.TabIndex = 2
        Me._optPrint_2.TabStop = True
        Me._optPrint_2.Text = "Report 3"
        Me._optPrint_2.UseVisualStyleBackColor = False
        Me._optPrint_2.Visible = False
        '
        '_optPrint_1
        '
        Me._optPrint_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPrint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPrint_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPrint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPrint_1.Location = New System.Drawing.Point(8, 56)
        Me._optPrint_1.Name = "_optPrint_1"
        Me._optPrint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPrint_1.Size = New System.Drawing.Size(153, 29)
        Me._optPrint_1.TabIndex = 1
        Me._optPrint_1.TabStop = True
        Me._optPrint_1.Text = "Report2"
        Me._optPrint_1.UseVisualStyleBackColor = False
        Me._optPrint_1.Visible = False
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(10, 324)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(437, 17)
        Me.lblDetailStatus.TabIndex = 47
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(179, 180)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(115, 15)
        Me._lblLabel_6.TabIndex = 46
        Me._lblLabel_6.Tag = "6"
        Me._lblLabel_6.Text = "Carrier (Ground Only)"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(30, 208)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(198, 13)
        Me._lblLabel_10.TabIndex = 45
        Me._lblLabel_10.Tag = "7"
        Me._lblLabel_10.Text = "Additional Handling Information"
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(185, 116)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(105, 25)
        Me._lblLabel_4.TabIndex = 44
        Me._lblLabel_4.Tag = "4"
        Me._lblLabel_4.Text = "Emergency Response #"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_5.Location = New System.Drawing.Point(185, 156)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(105, 13)
        Me._lblLabel_5.TabIndex = 43
        Me._lblLabel_5.Tag = "5"
        Me._lblLabel_5.Text = "Company Order #"
        Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(185, 92)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(105, 13)
        Me._lblLabel_3.TabIndex = 42
        Me._lblLabel_3.Tag = "3"
        Me._lblLabel_3.Text = "Destination Airport"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_2.Location = New System.Drawing.Point(185, 68)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(105, 13)
        Me._lblLabel_2.TabIndex = 41
        Me._lblLabel_2.Tag = "2"
        Me._lblLabel_2.Text = "Airport of Departure"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(185, 44)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(105, 13)
        Me._lblLabel_1.TabIndex = 40
        Me._lblLabel_1.Tag = "1"
        Me._lblLabel_1.Text = "Shipper #"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(220, 284)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(97, 34)
        Me.cmdPrint.TabIndex = 22
        Me.cmdPrint.Tag = ""
        Me.cmdPrint.Text = "Print Align Paperwork"
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "View/Print the selected shipping papers.")
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(10, 292)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 20
        Me.cmdHelp.Tag = ""
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'cmdCheckList
        '
        Me.cmdCheckList.Location = New System.Drawing.Point(118, 284)
        Me.cmdCheckList.Name = "cmdCheckList"
        Me.cmdCheckList.Size = New System.Drawing.Size(97, 34)
        Me.cmdCheckList.TabIndex = 21
        Me.cmdCheckList.Tag = ""
        Me.cmdCheckList.Text = "Check List"
        Me.ToolTip1.SetToolTip(Me.cmdCheckList, "Print a check list for this shipment.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(350, 284)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 34)
        Me.cmdCancel.TabIndex = 23
        Me.cmdCancel.Text = "Exit"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Exit and return to the main shipment screen.")
        '
        'txtEmergencyNum
        '
        Me.txtEmergencyNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmergencyNum.Location = New System.Drawing.Point(294, 112)
        Me.txtEmergencyNum.MaxLength = 80
        Me.txtEmergencyNum.Name = "txtEmergencyNum"
        Me.txtEmergencyNum.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtEmergencyNum.Size = New System.Drawing.Size(154, 33)
        Me.txtEmergencyNum.TabIndex = 9
        Me.txtEmergencyNum.Tag = "4"
        Me.txtEmergencyNum.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEmergencyNum, "Enter the emergency response number for your company.")
        '
        'txtCompanyOrder
        '
        Me.txtCompanyOrder.AcceptsReturn = True
        Me.txtCompanyOrder.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyOrder.Location = New System.Drawing.Point(294, 152)
        Me.txtCompanyOrder.MaxLength = 100
        Me.txtCompanyOrder.Name = "txtCompanyOrder"
        Me.txtCompanyOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyOrder.Size = New System.Drawing.Size(153, 20)
        Me.txtCompanyOrder.TabIndex = 10
        Me.txtCompanyOrder.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.txtCompanyOrder, "Enter a Company Order number (if one exists).")
        '
        'txtAirPortDep
        '
        Me.txtAirPortDep.AcceptsReturn = True
        Me.txtAirPortDep.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirPortDep.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirPortDep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirPortDep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirPortDep.Location = New System.Drawing.Point(294, 64)
        Me.txtAirPortDep.MaxLength = 50
        Me.txtAirPortDep.Name = "txtAirPortDep"
        Me.txtAirPortDep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirPortDep.Size = New System.Drawing.Size(153, 20)
        Me.txtAirPortDep.TabIndex = 7
        Me.txtAirPortDep.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.txtAirPortDep, "Enter the airport of departure.")
        '
        'txtAirportArr
        '
        Me.txtAirportArr.AcceptsReturn = True
        Me.txtAirportArr.BackColor = System.Drawing.SystemColors.Window
        Me.txtAirportArr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAirportArr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAirportArr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAirportArr.Location = New System.Drawing.Point(294, 88)
        Me.txtAirportArr.MaxLength = 50
        Me.txtAirportArr.Name = "txtAirportArr"
        Me.txtAirportArr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAirportArr.Size = New System.Drawing.Size(153, 20)
        Me.txtAirportArr.TabIndex = 8
        Me.txtAirportArr.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.txtAirportArr, "Enter the destination airport.")
        '
        'txtReferenceNum
        '
        Me.txtReferenceNum.AcceptsReturn = True
        Me.txtReferenceNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtReferenceNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReferenceNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferenceNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReferenceNum.Location = New System.Drawing.Point(294, 40)
        Me.txtReferenceNum.MaxLength = 100
        Me.txtReferenceNum.Name = "txtReferenceNum"
        Me.txtReferenceNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReferenceNum.Size = New System.Drawing.Size(153, 20)
        Me.txtReferenceNum.TabIndex = 6
        Me.txtReferenceNum.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.txtReferenceNum, "Enter a unique Shipper number for this shipment.")
        '
        'txtWayBill
        '
        Me.txtWayBill.AcceptsReturn = True
        Me.txtWayBill.BackColor = System.Drawing.SystemColors.Window
        Me.txtWayBill.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWayBill.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayBill.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWayBill.Location = New System.Drawing.Point(294, 16)
        Me.txtWayBill.MaxLength = 0
        Me.txtWayBill.Name = "txtWayBill"
        Me.txtWayBill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWayBill.Size = New System.Drawing.Size(153, 20)
        Me.txtWayBill.TabIndex = 5
        Me.txtWayBill.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.txtWayBill, "Enter the Waybill number for this shipment.")
        '
        'txtHandling
        '
        Me.txtHandling.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandling.Location = New System.Drawing.Point(30, 224)
        Me.txtHandling.Name = "txtHandling"
        Me.txtHandling.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtHandling.Size = New System.Drawing.Size(417, 53)
        Me.txtHandling.TabIndex = 12
        Me.txtHandling.Tag = "7"
        Me.txtHandling.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtHandling, "Enter any additional handling ")
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(185, 20)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(105, 13)
        Me._lblLabel_0.TabIndex = 39
        Me._lblLabel_0.Tag = "0"
        Me._lblLabel_0.Text = "WayBill #"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmPapers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(456, 353)
        Me.Controls.Add(Me.cboCarrier)
        Me.Controls.Add(Me.ctlFrame1)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._lblLabel_6)
        Me.Controls.Add(Me._lblLabel_10)
        Me.Controls.Add(Me._lblLabel_4)
        Me.Controls.Add(Me._lblLabel_5)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdCheckList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtEmergencyNum)
        Me.Controls.Add(Me.txtCompanyOrder)
        Me.Controls.Add(Me.txtAirportArr)
        Me.Controls.Add(Me.txtReferenceNum)
        Me.Controls.Add(Me.txtWayBill)
        Me.Controls.Add(Me.txtHandling)
        Me.Controls.Add(Me._lblLabel_0)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me.txtAirPortDep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPapers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shipping Papers"
        Me.ToolTip1.SetToolTip(Me, "Select the type of paperwork and enter any shipper specific information into this" & _
        " screen prior to printing.")
        Me.ctlFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
