<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmFedExLaser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFedExLaser))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.lblFedExShipperName = New System.Windows.Forms.Label()
        Me.lblShippingName = New System.Windows.Forms.Label()
        Me.lblEmergencyNum = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.lblUPSNum = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(319, 409)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(73, 25)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "Exit"
        Me.ToolTip1.SetToolTip(Me.cmdExit, "Return to the main shipment screen.")
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(95, 409)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(95, 25)
        Me.cmdPrint.TabIndex = 2
        Me.cmdPrint.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "Print the FedEx 8-part form for this shipment to the default printer.")
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(7, 409)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(195, 409)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(95, 25)
        Me.cmdPreview.TabIndex = 3
        Me.cmdPreview.Text = "Preview/Align"
        Me.ToolTip1.SetToolTip(Me.cmdPreview, "Preview the FedEx 8-part form for this shipment.")
        '
        'lblFedExShipperName
        '
        Me.lblFedExShipperName.BackColor = System.Drawing.Color.Transparent
        Me.lblFedExShipperName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFedExShipperName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFedExShipperName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFedExShipperName.Location = New System.Drawing.Point(262, 76)
        Me.lblFedExShipperName.Name = "lblFedExShipperName"
        Me.lblFedExShipperName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFedExShipperName.Size = New System.Drawing.Size(121, 39)
        Me.lblFedExShipperName.TabIndex = 22
        Me.lblFedExShipperName.Text = "Shipper Name"
        '
        'lblShippingName
        '
        Me.lblShippingName.BackColor = System.Drawing.Color.Transparent
        Me.lblShippingName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShippingName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShippingName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShippingName.Location = New System.Drawing.Point(16, 136)
        Me.lblShippingName.Name = "lblShippingName"
        Me.lblShippingName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShippingName.Size = New System.Drawing.Size(369, 127)
        Me.lblShippingName.TabIndex = 21
        Me.lblShippingName.Text = "Shipping Name"
        '
        'lblEmergencyNum
        '
        Me.lblEmergencyNum.BackColor = System.Drawing.Color.Transparent
        Me.lblEmergencyNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmergencyNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmergencyNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmergencyNum.Location = New System.Drawing.Point(136, 76)
        Me.lblEmergencyNum.Name = "lblEmergencyNum"
        Me.lblEmergencyNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmergencyNum.Size = New System.Drawing.Size(121, 13)
        Me.lblEmergencyNum.TabIndex = 20
        Me.lblEmergencyNum.Text = "Emergency Number"
        '
        'lblCustName
        '
        Me.lblCustName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustName.Location = New System.Drawing.Point(16, 101)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustName.Size = New System.Drawing.Size(229, 13)
        Me.lblCustName.TabIndex = 19
        Me.lblCustName.Text = "Customer"
        '
        'lblUPSNum
        '
        Me.lblUPSNum.BackColor = System.Drawing.Color.Transparent
        Me.lblUPSNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUPSNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPSNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUPSNum.Location = New System.Drawing.Point(16, 75)
        Me.lblUPSNum.Name = "lblUPSNum"
        Me.lblUPSNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUPSNum.Size = New System.Drawing.Size(93, 13)
        Me.lblUPSNum.TabIndex = 18
        Me.lblUPSNum.Text = "FedEx #"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmployeeName.Location = New System.Drawing.Point(16, 344)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmployeeName.Size = New System.Drawing.Size(169, 17)
        Me.lblEmployeeName.TabIndex = 17
        Me.lblEmployeeName.Text = "Employee Name"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(224, 344)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(61, 17)
        Me.lblDate.TabIndex = 16
        Me.lblDate.Text = "Date"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(402, 394)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 23
        Me.Image1.TabStop = False
        '
        'frmFedExLaser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(401, 438)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.lblFedExShipperName)
        Me.Controls.Add(Me.lblShippingName)
        Me.Controls.Add(Me.lblEmergencyNum)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.lblUPSNum)
        Me.Controls.Add(Me.lblEmployeeName)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Image1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFedExLaser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FedEx Laser Form"
        Me.ToolTip1.SetToolTip(Me, "Shows a graphical representation of 1 part of the FedEx 8-part form.")
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents lblFedExShipperName As System.Windows.Forms.Label
    Public WithEvents lblShippingName As System.Windows.Forms.Label
    Public WithEvents lblEmergencyNum As System.Windows.Forms.Label
    Public WithEvents lblCustName As System.Windows.Forms.Label
    Public WithEvents lblUPSNum As System.Windows.Forms.Label
    Public WithEvents lblEmployeeName As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
