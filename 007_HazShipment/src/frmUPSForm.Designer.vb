<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUPSForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUPSForm))
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me._lblQtyUnits_2 = New System.Windows.Forms.Label()
        Me._lblQtyUnits_1 = New System.Windows.Forms.Label()
        Me._lblQtyUnits_0 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me._ShipLine_2 = New System.Windows.Forms.Label()
        Me._ShipLine_1 = New System.Windows.Forms.Label()
        Me._ShipLine_0 = New System.Windows.Forms.Label()
        Me._lblShippingName_2 = New System.Windows.Forms.Label()
        Me._lblShippingName_1 = New System.Windows.Forms.Label()
        Me._lblShippingName_0 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        Me.lblUPSBuild = New System.Windows.Forms.Label()
        Me.lblGround3 = New System.Windows.Forms.Label()
        Me.lblGround2 = New System.Windows.Forms.Label()
        Me.lblGround1 = New System.Windows.Forms.Label()
        Me.lblAir2 = New System.Windows.Forms.Label()
        Me.lblAir1 = New System.Windows.Forms.Label()
        Me.lblUPSNum = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.lblEmergencyNum = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(315, 439)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(97, 25)
        Me.cmdPreview.TabIndex = 27
        Me.cmdPreview.Text = "Preview/Align"
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(11, 439)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 29
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(519, 439)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(97, 25)
        Me.cmdExit.TabIndex = 28
        Me.cmdExit.Text = "Exit"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(207, 439)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(97, 25)
        Me.cmdPrint.TabIndex = 26
        Me.cmdPrint.Text = "Print"
        '
        '_lblQtyUnits_2
        '
        Me._lblQtyUnits_2.BackColor = System.Drawing.Color.Transparent
        Me._lblQtyUnits_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblQtyUnits_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblQtyUnits_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblQtyUnits_2.Location = New System.Drawing.Point(516, 212)
        Me._lblQtyUnits_2.Name = "_lblQtyUnits_2"
        Me._lblQtyUnits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblQtyUnits_2.Size = New System.Drawing.Size(61, 17)
        Me._lblQtyUnits_2.TabIndex = 46
        Me._lblQtyUnits_2.Text = "Qty Units"
        Me._lblQtyUnits_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblQtyUnits_2.Visible = False
        '
        '_lblQtyUnits_1
        '
        Me._lblQtyUnits_1.BackColor = System.Drawing.Color.Transparent
        Me._lblQtyUnits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblQtyUnits_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblQtyUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblQtyUnits_1.Location = New System.Drawing.Point(516, 164)
        Me._lblQtyUnits_1.Name = "_lblQtyUnits_1"
        Me._lblQtyUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblQtyUnits_1.Size = New System.Drawing.Size(61, 17)
        Me._lblQtyUnits_1.TabIndex = 45
        Me._lblQtyUnits_1.Text = "Qty Units"
        Me._lblQtyUnits_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblQtyUnits_1.Visible = False
        '
        '_lblQtyUnits_0
        '
        Me._lblQtyUnits_0.BackColor = System.Drawing.Color.Transparent
        Me._lblQtyUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblQtyUnits_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblQtyUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblQtyUnits_0.Location = New System.Drawing.Point(516, 116)
        Me._lblQtyUnits_0.Name = "_lblQtyUnits_0"
        Me._lblQtyUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblQtyUnits_0.Size = New System.Drawing.Size(61, 17)
        Me._lblQtyUnits_0.TabIndex = 44
        Me._lblQtyUnits_0.Text = "Qty Units"
        Me._lblQtyUnits_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblQtyUnits_0.Visible = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 436)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(632, 1)
        Me.Line1.TabIndex = 47
        '
        '_ShipLine_2
        '
        Me._ShipLine_2.BackColor = System.Drawing.SystemColors.WindowText
        Me._ShipLine_2.Location = New System.Drawing.Point(20, 240)
        Me._ShipLine_2.Name = "_ShipLine_2"
        Me._ShipLine_2.Size = New System.Drawing.Size(577, 1)
        Me._ShipLine_2.TabIndex = 48
        Me._ShipLine_2.Visible = False
        '
        '_ShipLine_1
        '
        Me._ShipLine_1.BackColor = System.Drawing.SystemColors.WindowText
        Me._ShipLine_1.Location = New System.Drawing.Point(20, 200)
        Me._ShipLine_1.Name = "_ShipLine_1"
        Me._ShipLine_1.Size = New System.Drawing.Size(577, 1)
        Me._ShipLine_1.TabIndex = 49
        Me._ShipLine_1.Visible = False
        '
        '_ShipLine_0
        '
        Me._ShipLine_0.BackColor = System.Drawing.SystemColors.WindowText
        Me._ShipLine_0.Location = New System.Drawing.Point(20, 144)
        Me._ShipLine_0.Name = "_ShipLine_0"
        Me._ShipLine_0.Size = New System.Drawing.Size(577, 1)
        Me._ShipLine_0.TabIndex = 50
        Me._ShipLine_0.Visible = False
        '
        '_lblShippingName_2
        '
        Me._lblShippingName_2.BackColor = System.Drawing.Color.Transparent
        Me._lblShippingName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShippingName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblShippingName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblShippingName_2.Location = New System.Drawing.Point(24, 204)
        Me._lblShippingName_2.Name = "_lblShippingName_2"
        Me._lblShippingName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShippingName_2.Size = New System.Drawing.Size(589, 41)
        Me._lblShippingName_2.TabIndex = 43
        Me._lblShippingName_2.Text = "Shipping Name"
        Me._lblShippingName_2.Visible = False
        '
        '_lblShippingName_1
        '
        Me._lblShippingName_1.BackColor = System.Drawing.Color.Transparent
        Me._lblShippingName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShippingName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblShippingName_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblShippingName_1.Location = New System.Drawing.Point(24, 156)
        Me._lblShippingName_1.Name = "_lblShippingName_1"
        Me._lblShippingName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShippingName_1.Size = New System.Drawing.Size(593, 41)
        Me._lblShippingName_1.TabIndex = 42
        Me._lblShippingName_1.Text = "Shipping Name"
        Me._lblShippingName_1.Visible = False
        '
        '_lblShippingName_0
        '
        Me._lblShippingName_0.BackColor = System.Drawing.Color.Transparent
        Me._lblShippingName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblShippingName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblShippingName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblShippingName_0.Location = New System.Drawing.Point(24, 108)
        Me._lblShippingName_0.Name = "_lblShippingName_0"
        Me._lblShippingName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblShippingName_0.Size = New System.Drawing.Size(593, 41)
        Me._lblShippingName_0.TabIndex = 41
        Me._lblShippingName_0.Text = "Shipping Name"
        Me._lblShippingName_0.Visible = False
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(196, 400)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(65, 17)
        Me.lblDate.TabIndex = 40
        Me.lblDate.Text = "Date"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmployeeName.Location = New System.Drawing.Point(24, 400)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmployeeName.Size = New System.Drawing.Size(149, 17)
        Me.lblEmployeeName.TabIndex = 39
        Me.lblEmployeeName.Text = "Employee Name"
        '
        'lblUPSBuild
        '
        Me.lblUPSBuild.BackColor = System.Drawing.Color.Transparent
        Me.lblUPSBuild.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPSBuild.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPSBuild.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPSBuild.Location = New System.Drawing.Point(24, 272)
        Me.lblUPSBuild.Name = "lblUPSBuild"
        Me.lblUPSBuild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPSBuild.Size = New System.Drawing.Size(485, 41)
        Me.lblUPSBuild.TabIndex = 38
        Me.lblUPSBuild.Text = "UPS Build"
        '
        'lblGround3
        '
        Me.lblGround3.BackColor = System.Drawing.Color.Transparent
        Me.lblGround3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGround3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGround3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGround3.Location = New System.Drawing.Point(476, 348)
        Me.lblGround3.Name = "lblGround3"
        Me.lblGround3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGround3.Size = New System.Drawing.Size(61, 13)
        Me.lblGround3.TabIndex = 37
        Me.lblGround3.Text = "XXXXXX"
        '
        'lblGround2
        '
        Me.lblGround2.BackColor = System.Drawing.Color.Transparent
        Me.lblGround2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGround2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGround2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGround2.Location = New System.Drawing.Point(380, 348)
        Me.lblGround2.Name = "lblGround2"
        Me.lblGround2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGround2.Size = New System.Drawing.Size(61, 13)
        Me.lblGround2.TabIndex = 36
        Me.lblGround2.Text = "XXXXXX"
        '
        'lblGround1
        '
        Me.lblGround1.BackColor = System.Drawing.Color.Transparent
        Me.lblGround1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGround1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGround1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGround1.Location = New System.Drawing.Point(284, 348)
        Me.lblGround1.Name = "lblGround1"
        Me.lblGround1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGround1.Size = New System.Drawing.Size(61, 13)
        Me.lblGround1.TabIndex = 35
        Me.lblGround1.Text = "XXXXXX"
        '
        'lblAir2
        '
        Me.lblAir2.BackColor = System.Drawing.Color.Transparent
        Me.lblAir2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAir2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAir2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAir2.Location = New System.Drawing.Point(432, 400)
        Me.lblAir2.Name = "lblAir2"
        Me.lblAir2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAir2.Size = New System.Drawing.Size(93, 13)
        Me.lblAir2.TabIndex = 34
        Me.lblAir2.Text = "XXXXXXXXX"
        '
        'lblAir1
        '
        Me.lblAir1.BackColor = System.Drawing.Color.Transparent
        Me.lblAir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAir1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAir1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAir1.Location = New System.Drawing.Point(292, 400)
        Me.lblAir1.Name = "lblAir1"
        Me.lblAir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAir1.Size = New System.Drawing.Size(93, 13)
        Me.lblAir1.TabIndex = 33
        Me.lblAir1.Text = "XXXXXXXXX"
        '
        'lblUPSNum
        '
        Me.lblUPSNum.BackColor = System.Drawing.Color.Transparent
        Me.lblUPSNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPSNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPSNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPSNum.Location = New System.Drawing.Point(508, 40)
        Me.lblUPSNum.Name = "lblUPSNum"
        Me.lblUPSNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPSNum.Size = New System.Drawing.Size(101, 25)
        Me.lblUPSNum.TabIndex = 32
        Me.lblUPSNum.Text = "UPS #"
        '
        'lblCustName
        '
        Me.lblCustName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustName.Location = New System.Drawing.Point(268, 40)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustName.Size = New System.Drawing.Size(213, 25)
        Me.lblCustName.TabIndex = 31
        Me.lblCustName.Text = "Customer"
        '
        'lblEmergencyNum
        '
        Me.lblEmergencyNum.BackColor = System.Drawing.Color.Transparent
        Me.lblEmergencyNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmergencyNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergencyNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmergencyNum.Location = New System.Drawing.Point(24, 40)
        Me.lblEmergencyNum.Name = "lblEmergencyNum"
        Me.lblEmergencyNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmergencyNum.Size = New System.Drawing.Size(227, 25)
        Me.lblEmergencyNum.TabIndex = 30
        Me.lblEmergencyNum.Text = "Emergency Number"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(631, 436)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 51
        Me.Image1.TabStop = False
        '
        'frmUPSForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(631, 476)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me._lblQtyUnits_2)
        Me.Controls.Add(Me._lblQtyUnits_1)
        Me.Controls.Add(Me._lblQtyUnits_0)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me._ShipLine_2)
        Me.Controls.Add(Me._ShipLine_1)
        Me.Controls.Add(Me._ShipLine_0)
        Me.Controls.Add(Me._lblShippingName_2)
        Me.Controls.Add(Me._lblShippingName_1)
        Me.Controls.Add(Me._lblShippingName_0)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblEmployeeName)
        Me.Controls.Add(Me.lblUPSBuild)
        Me.Controls.Add(Me.lblGround3)
        Me.Controls.Add(Me.lblGround2)
        Me.Controls.Add(Me.lblGround1)
        Me.Controls.Add(Me.lblAir2)
        Me.Controls.Add(Me.lblAir1)
        Me.Controls.Add(Me.lblUPSNum)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.lblEmergencyNum)
        Me.Controls.Add(Me.Image1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmUPSForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UPS Form"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents _lblQtyUnits_2 As System.Windows.Forms.Label
    Public WithEvents _lblQtyUnits_1 As System.Windows.Forms.Label
    Public WithEvents _lblQtyUnits_0 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents _ShipLine_2 As System.Windows.Forms.Label
    Public WithEvents _ShipLine_1 As System.Windows.Forms.Label
    Public WithEvents _ShipLine_0 As System.Windows.Forms.Label
    Public WithEvents _lblShippingName_2 As System.Windows.Forms.Label
    Public WithEvents _lblShippingName_1 As System.Windows.Forms.Label
    Public WithEvents _lblShippingName_0 As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents lblEmployeeName As System.Windows.Forms.Label
    Public WithEvents lblUPSBuild As System.Windows.Forms.Label
    Public WithEvents lblGround3 As System.Windows.Forms.Label
    Public WithEvents lblGround2 As System.Windows.Forms.Label
    Public WithEvents lblGround1 As System.Windows.Forms.Label
    Public WithEvents lblAir2 As System.Windows.Forms.Label
    Public WithEvents lblAir1 As System.Windows.Forms.Label
    Public WithEvents lblUPSNum As System.Windows.Forms.Label
    Public WithEvents lblCustName As System.Windows.Forms.Label
    Public WithEvents lblEmergencyNum As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
