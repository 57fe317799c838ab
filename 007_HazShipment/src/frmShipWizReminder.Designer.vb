<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizReminder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizReminder))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.lblDetailStatus = New System.Windows.Forms.Label()
        Me.UPSPackageMax = New System.Windows.Forms.Label()
        Me.UPSExcPackage = New System.Windows.Forms.Label()
        Me.UPSNonBulkPackage = New System.Windows.Forms.Label()
        Me.AirTotalPackage = New System.Windows.Forms.Label()
        Me._lblLabel_23 = New System.Windows.Forms.Label()
        Me.UPSExcMetal = New System.Windows.Forms.Label()
        Me.UPSNonBulkMetal = New System.Windows.Forms.Label()
        Me.UPSAirMetal = New System.Windows.Forms.Label()
        Me._lblLabel_9 = New System.Windows.Forms.Label()
        Me.UPSExcGlass = New System.Windows.Forms.Label()
        Me.UPSNonBulkGlass = New System.Windows.Forms.Label()
        Me.UPSAirGlass = New System.Windows.Forms.Label()
        Me._lblLabel_7 = New System.Windows.Forms.Label()
        Me._lblLabel_6 = New System.Windows.Forms.Label()
        Me._lblLabel_5 = New System.Windows.Forms.Label()
        Me._lblLabel_4 = New System.Windows.Forms.Label()
        Me._lblLabel_24 = New System.Windows.Forms.Label()
        Me._lblLabel_13 = New System.Windows.Forms.Label()
        Me._lblLabel_3 = New System.Windows.Forms.Label()
        Me._lblLabel_2 = New System.Windows.Forms.Label()
        Me._lblLabel_1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblPkGroup = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me._lblLabel_12 = New System.Windows.Forms.Label()
        Me._lblLabel_11 = New System.Windows.Forms.Label()
        Me.lblRQ = New System.Windows.Forms.Label()
        Me._lblLabel_10 = New System.Windows.Forms.Label()
        Me._lblLabel_8 = New System.Windows.Forms.Label()
        Me.lblModeDesc = New System.Windows.Forms.Label()
        Me.lblCustomerID = New System.Windows.Forms.Label()
        Me.lblUNNum = New System.Windows.Forms.Label()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox()
        Me._fraPanel_2.SuspendLayout
        Me.SuspendLayout
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"),System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(4, 260)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(252, 260)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(73, 25)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(172, 260)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(92, 260)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(73, 25)
        Me.cmdBack.TabIndex = 2
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(4, 292)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(417, 17)
        Me.lblDetailStatus.TabIndex = 64
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSPackageMax
        '
        Me.UPSPackageMax.BackColor = System.Drawing.SystemColors.Control
        Me.UPSPackageMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSPackageMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSPackageMax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSPackageMax.ForeColor = System.Drawing.Color.Red
        Me.UPSPackageMax.Location = New System.Drawing.Point(172, 224)
        Me.UPSPackageMax.Name = "UPSPackageMax"
        Me.UPSPackageMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSPackageMax.Size = New System.Drawing.Size(253, 25)
        Me.UPSPackageMax.TabIndex = 63
        Me.UPSPackageMax.Text = "test"
        Me.UPSPackageMax.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSExcPackage
        '
        Me.UPSExcPackage.BackColor = System.Drawing.SystemColors.Control
        Me.UPSExcPackage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSExcPackage.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSExcPackage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSExcPackage.ForeColor = System.Drawing.Color.Red
        Me.UPSExcPackage.Location = New System.Drawing.Point(320, 176)
        Me.UPSExcPackage.Name = "UPSExcPackage"
        Me.UPSExcPackage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSExcPackage.Size = New System.Drawing.Size(101, 25)
        Me.UPSExcPackage.TabIndex = 60
        Me.UPSExcPackage.Text = "test"
        Me.UPSExcPackage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSNonBulkPackage
        '
        Me.UPSNonBulkPackage.BackColor = System.Drawing.SystemColors.Control
        Me.UPSNonBulkPackage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSNonBulkPackage.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSNonBulkPackage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSNonBulkPackage.ForeColor = System.Drawing.Color.Red
        Me.UPSNonBulkPackage.Location = New System.Drawing.Point(320, 152)
        Me.UPSNonBulkPackage.Name = "UPSNonBulkPackage"
        Me.UPSNonBulkPackage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSNonBulkPackage.Size = New System.Drawing.Size(101, 25)
        Me.UPSNonBulkPackage.TabIndex = 57
        Me.UPSNonBulkPackage.Text = "test"
        Me.UPSNonBulkPackage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AirTotalPackage
        '
        Me.AirTotalPackage.BackColor = System.Drawing.SystemColors.Control
        Me.AirTotalPackage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AirTotalPackage.Cursor = System.Windows.Forms.Cursors.Default
        Me.AirTotalPackage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AirTotalPackage.ForeColor = System.Drawing.Color.Red
        Me.AirTotalPackage.Location = New System.Drawing.Point(320, 128)
        Me.AirTotalPackage.Name = "AirTotalPackage"
        Me.AirTotalPackage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AirTotalPackage.Size = New System.Drawing.Size(101, 25)
        Me.AirTotalPackage.TabIndex = 54
        Me.AirTotalPackage.Text = "test"
        Me.AirTotalPackage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_23
        '
        Me._lblLabel_23.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_23.Location = New System.Drawing.Point(320, 100)
        Me._lblLabel_23.Name = "_lblLabel_23"
        Me._lblLabel_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_23.Size = New System.Drawing.Size(101, 29)
        Me._lblLabel_23.TabIndex = 61
        Me._lblLabel_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSExcMetal
        '
        Me.UPSExcMetal.BackColor = System.Drawing.SystemColors.Control
        Me.UPSExcMetal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSExcMetal.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSExcMetal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSExcMetal.ForeColor = System.Drawing.Color.Red
        Me.UPSExcMetal.Location = New System.Drawing.Point(244, 176)
        Me.UPSExcMetal.Name = "UPSExcMetal"
        Me.UPSExcMetal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSExcMetal.Size = New System.Drawing.Size(77, 25)
        Me.UPSExcMetal.TabIndex = 59
        Me.UPSExcMetal.Text = "test"
        Me.UPSExcMetal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSNonBulkMetal
        '
        Me.UPSNonBulkMetal.BackColor = System.Drawing.SystemColors.Control
        Me.UPSNonBulkMetal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSNonBulkMetal.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSNonBulkMetal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSNonBulkMetal.ForeColor = System.Drawing.Color.Red
        Me.UPSNonBulkMetal.Location = New System.Drawing.Point(244, 152)
        Me.UPSNonBulkMetal.Name = "UPSNonBulkMetal"
        Me.UPSNonBulkMetal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSNonBulkMetal.Size = New System.Drawing.Size(77, 25)
        Me.UPSNonBulkMetal.TabIndex = 56
        Me.UPSNonBulkMetal.Text = "test"
        Me.UPSNonBulkMetal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSAirMetal
        '
        Me.UPSAirMetal.BackColor = System.Drawing.SystemColors.Control
        Me.UPSAirMetal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSAirMetal.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSAirMetal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSAirMetal.ForeColor = System.Drawing.Color.Red
        Me.UPSAirMetal.Location = New System.Drawing.Point(244, 128)
        Me.UPSAirMetal.Name = "UPSAirMetal"
        Me.UPSAirMetal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSAirMetal.Size = New System.Drawing.Size(77, 25)
        Me.UPSAirMetal.TabIndex = 53
        Me.UPSAirMetal.Text = "test"
        Me.UPSAirMetal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_9
        '
        Me._lblLabel_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_9.Location = New System.Drawing.Point(244, 100)
        Me._lblLabel_9.Name = "_lblLabel_9"
        Me._lblLabel_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_9.Size = New System.Drawing.Size(77, 29)
        Me._lblLabel_9.TabIndex = 50
        Me._lblLabel_9.Text = "Metal / Plastic"
        Me._lblLabel_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSExcGlass
        '
        Me.UPSExcGlass.BackColor = System.Drawing.SystemColors.Control
        Me.UPSExcGlass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSExcGlass.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSExcGlass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSExcGlass.ForeColor = System.Drawing.Color.Red
        Me.UPSExcGlass.Location = New System.Drawing.Point(168, 176)
        Me.UPSExcGlass.Name = "UPSExcGlass"
        Me.UPSExcGlass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSExcGlass.Size = New System.Drawing.Size(77, 25)
        Me.UPSExcGlass.TabIndex = 58
        Me.UPSExcGlass.Text = "test"
        Me.UPSExcGlass.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSNonBulkGlass
        '
        Me.UPSNonBulkGlass.BackColor = System.Drawing.SystemColors.Control
        Me.UPSNonBulkGlass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSNonBulkGlass.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSNonBulkGlass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSNonBulkGlass.ForeColor = System.Drawing.Color.Red
        Me.UPSNonBulkGlass.Location = New System.Drawing.Point(168, 152)
        Me.UPSNonBulkGlass.Name = "UPSNonBulkGlass"
        Me.UPSNonBulkGlass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSNonBulkGlass.Size = New System.Drawing.Size(77, 25)
        Me.UPSNonBulkGlass.TabIndex = 55
        Me.UPSNonBulkGlass.Text = "test"
        Me.UPSNonBulkGlass.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UPSAirGlass
        '
        Me.UPSAirGlass.BackColor = System.Drawing.SystemColors.Control
        Me.UPSAirGlass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UPSAirGlass.Cursor = System.Windows.Forms.Cursors.Default
        Me.UPSAirGlass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPSAirGlass.ForeColor = System.Drawing.Color.Red
        Me.UPSAirGlass.Location = New System.Drawing.Point(168, 128)
        Me.UPSAirGlass.Name = "UPSAirGlass"
        Me.UPSAirGlass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UPSAirGlass.Size = New System.Drawing.Size(77, 25)
        Me.UPSAirGlass.TabIndex = 52
        Me.UPSAirGlass.Text = "test"
        Me.UPSAirGlass.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_7.Location = New System.Drawing.Point(168, 100)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(77, 29)
        Me._lblLabel_7.TabIndex = 49
        Me._lblLabel_7.Text = "Glass / Earthenware"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_6.Location = New System.Drawing.Point(4, 176)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(165, 25)
        Me._lblLabel_6.TabIndex = 48
        Me._lblLabel_6.Text = "49-CFR Exception"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_5
        '
        Me._lblLabel_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_5.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_5.Location = New System.Drawing.Point(4, 152)
        Me._lblLabel_5.Name = "_lblLabel_5"
        Me._lblLabel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_5.Size = New System.Drawing.Size(165, 25)
        Me._lblLabel_5.TabIndex = 47
        Me._lblLabel_5.Text = "UPS Ground-NonBulk"
        Me._lblLabel_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_4.Location = New System.Drawing.Point(4, 128)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(165, 25)
        Me._lblLabel_4.TabIndex = 46
        Me._lblLabel_4.Text = "UPS Air any service"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_24
        '
        Me._lblLabel_24.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_24.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_24.Location = New System.Drawing.Point(4, 100)
        Me._lblLabel_24.Name = "_lblLabel_24"
        Me._lblLabel_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_24.Size = New System.Drawing.Size(165, 29)
        Me._lblLabel_24.TabIndex = 62
        Me._lblLabel_24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_13
        '
        Me._lblLabel_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_13.ForeColor = System.Drawing.Color.Red
        Me._lblLabel_13.Location = New System.Drawing.Point(4, 224)
        Me._lblLabel_13.Name = "_lblLabel_13"
        Me._lblLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_13.Size = New System.Drawing.Size(165, 25)
        Me._lblLabel_13.TabIndex = 51
        Me._lblLabel_13.Text = "UPS Package Weight"
        Me._lblLabel_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_3.Location = New System.Drawing.Point(320, 76)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(101, 25)
        Me._lblLabel_3.TabIndex = 45
        Me._lblLabel_3.Text = "Tot Package"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_2
        '
        Me._lblLabel_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_2.Location = New System.Drawing.Point(168, 76)
        Me._lblLabel_2.Name = "_lblLabel_2"
        Me._lblLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_2.Size = New System.Drawing.Size(153, 25)
        Me._lblLabel_2.TabIndex = 44
        Me._lblLabel_2.Text = "Inner Receptacle"
        Me._lblLabel_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me._lblLabel_1.Location = New System.Drawing.Point(4, 76)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(165, 25)
        Me._lblLabel_1.TabIndex = 43
        Me._lblLabel_1.Text = "Transport Mode"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(0, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(424, 20)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Shipment Limits Reminder"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPkGroup
        '
        Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
        Me.lblPkGroup.Location = New System.Drawing.Point(404, 10)
        Me.lblPkGroup.Name = "lblPkGroup"
        Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPkGroup.Size = New System.Drawing.Size(15, 13)
        Me.lblPkGroup.TabIndex = 25
        Me.lblPkGroup.Text = "III"
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.SystemColors.Control
        Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.ForeColor = System.Drawing.Color.Red
        Me.lblClass.Location = New System.Drawing.Point(248, 10)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClass.Size = New System.Drawing.Size(81, 13)
        Me.lblClass.TabIndex = 26
        Me.lblClass.Text = "2.22/2.22/2.22"
        '
        '_lblLabel_12
        '
        Me._lblLabel_12.AutoSize = true
        Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_12.Location = New System.Drawing.Point(384, 10)
        Me._lblLabel_12.Name = "_lblLabel_12"
        Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_12.Size = New System.Drawing.Size(23, 14)
        Me._lblLabel_12.TabIndex = 27
        Me._lblLabel_12.Text = "PG"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_11
        '
        Me._lblLabel_11.AutoSize = true
        Me._lblLabel_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_11.Location = New System.Drawing.Point(212, 10)
        Me._lblLabel_11.Name = "_lblLabel_11"
        Me._lblLabel_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_11.Size = New System.Drawing.Size(36, 14)
        Me._lblLabel_11.TabIndex = 28
        Me._lblLabel_11.Text = "Class"
        Me._lblLabel_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRQ
        '
        Me.lblRQ.AutoSize = true
        Me.lblRQ.BackColor = System.Drawing.SystemColors.Control
        Me.lblRQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRQ.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRQ.ForeColor = System.Drawing.Color.Red
        Me.lblRQ.Location = New System.Drawing.Point(4, 10)
        Me.lblRQ.Name = "lblRQ"
        Me.lblRQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRQ.Size = New System.Drawing.Size(22, 14)
        Me.lblRQ.TabIndex = 29
        Me.lblRQ.Text = "RQ"
        Me.lblRQ.Visible = false
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = true
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(132, 23)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(34, 14)
        Me._lblLabel_10.TabIndex = 30
        Me._lblLabel_10.Text = "Mode"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = true
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(3, 23)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(55, 14)
        Me._lblLabel_8.TabIndex = 31
        Me._lblLabel_8.Text = "Customer"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(172, 24)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(189, 13)
        Me.lblModeDesc.TabIndex = 32
        Me.lblModeDesc.Text = "Mode Description"
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(60, 24)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(65, 13)
        Me.lblCustomerID.TabIndex = 33
        Me.lblCustomerID.Text = "Customer"
        '
        'lblUNNum
        '
        Me.lblUNNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUNNum.Location = New System.Drawing.Point(332, 10)
        Me.lblUNNum.Name = "lblUNNum"
        Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUNNum.Size = New System.Drawing.Size(49, 13)
        Me.lblUNNum.TabIndex = 34
        Me.lblUNNum.Text = "UN1090"
        '
        'lblMaterial
        '
        Me.lblMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaterial.Location = New System.Drawing.Point(28, 10)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaterial.Size = New System.Drawing.Size(181, 13)
        Me.lblMaterial.TabIndex = 35
        Me.lblMaterial.Text = "Material Name"
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Controls.Add(Me.lblMaterial)
        Me._fraPanel_2.Controls.Add(Me.lblUNNum)
        Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
        Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_8)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_10)
        Me._fraPanel_2.Controls.Add(Me.lblRQ)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_11)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_12)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -4)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Size = New System.Drawing.Size(421, 42)
        Me._fraPanel_2.TabIndex = 66
        Me._fraPanel_2.TabStop = false
        '
        'frmShipWizReminder
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = true
        Me.ClientSize = New System.Drawing.Size(424, 313)
        Me.ControlBox = false
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me.UPSPackageMax)
        Me.Controls.Add(Me.UPSExcPackage)
        Me.Controls.Add(Me.UPSNonBulkPackage)
        Me.Controls.Add(Me.AirTotalPackage)
        Me.Controls.Add(Me._lblLabel_23)
        Me.Controls.Add(Me.UPSExcMetal)
        Me.Controls.Add(Me.UPSNonBulkMetal)
        Me.Controls.Add(Me.UPSAirMetal)
        Me.Controls.Add(Me._lblLabel_9)
        Me.Controls.Add(Me.UPSExcGlass)
        Me.Controls.Add(Me.UPSNonBulkGlass)
        Me.Controls.Add(Me.UPSAirGlass)
        Me.Controls.Add(Me._lblLabel_7)
        Me.Controls.Add(Me._lblLabel_6)
        Me.Controls.Add(Me._lblLabel_5)
        Me.Controls.Add(Me._lblLabel_4)
        Me.Controls.Add(Me._lblLabel_24)
        Me.Controls.Add(Me._lblLabel_13)
        Me.Controls.Add(Me._lblLabel_3)
        Me.Controls.Add(Me._lblLabel_2)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmShipWizReminder"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "This screen shows limits for all UPS modes of transportation.")
        Me._fraPanel_2.ResumeLayout(false)
        Me._fraPanel_2.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents UPSPackageMax As System.Windows.Forms.Label
    Public WithEvents UPSExcPackage As System.Windows.Forms.Label
    Public WithEvents UPSNonBulkPackage As System.Windows.Forms.Label
    Public WithEvents AirTotalPackage As System.Windows.Forms.Label
    Public WithEvents _lblLabel_23 As System.Windows.Forms.Label
    Public WithEvents UPSExcMetal As System.Windows.Forms.Label
    Public WithEvents UPSNonBulkMetal As System.Windows.Forms.Label
    Public WithEvents UPSAirMetal As System.Windows.Forms.Label
    Public WithEvents _lblLabel_9 As System.Windows.Forms.Label
    Public WithEvents UPSExcGlass As System.Windows.Forms.Label
    Public WithEvents UPSNonBulkGlass As System.Windows.Forms.Label
    Public WithEvents UPSAirGlass As System.Windows.Forms.Label
    Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_5 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_24 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_13 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_2 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblPkGroup As System.Windows.Forms.Label
    Public WithEvents lblClass As System.Windows.Forms.Label
    Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_11 As System.Windows.Forms.Label
    Public WithEvents lblRQ As System.Windows.Forms.Label
    Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
    Public WithEvents lblModeDesc As System.Windows.Forms.Label
    Public WithEvents lblCustomerID As System.Windows.Forms.Label
    Public WithEvents lblUNNum As System.Windows.Forms.Label
    Public WithEvents lblMaterial As System.Windows.Forms.Label
    Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
End Class
