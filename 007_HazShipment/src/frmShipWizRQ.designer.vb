<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipWizRQ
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipWizRQ))
        Me._cboWeightType_2 = New System.Windows.Forms.ComboBox
        Me._cboWeightType_1 = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboShortName = New System.Windows.Forms.ComboBox
        Me.txtBuildRQ = New System.Windows.Forms.RichTextBox
        Me.chkSaveName = New System.Windows.Forms.CheckBox
        Me.cmdTransfer = New System.Windows.Forms.Button
        Me._txtWeight_1 = New CyleNix.ctlDoubleBox
        Me._lkpDesc_1 = New IxvaRio.ctlLookup
        Me._lkpDesc_2 = New IxvaRio.ctlLookup
        Me._lkpDesc_3 = New IxvaRio.ctlLookup
        Me._txtRQWeight_1 = New CyleNix.ctlDoubleBox
        Me._txtRQWeight_2 = New CyleNix.ctlDoubleBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me._txtWeight_2 = New CyleNix.ctlDoubleBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me._txtWeight_3 = New CyleNix.ctlDoubleBox
        Me._txtRQWeight_3 = New CyleNix.ctlDoubleBox
        Me.txtMarinePollutant = New IxvaRio.ctlLookup
        Me._cboWeightType_3 = New System.Windows.Forms.ComboBox
        Me.lblMaterial = New System.Windows.Forms.Label
        Me.lblUNNum = New System.Windows.Forms.Label
        Me.lblDetailStatus = New System.Windows.Forms.Label
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.lblModeDesc = New System.Windows.Forms.Label
        Me._lblLabel_8 = New System.Windows.Forms.Label
        Me._fraPanel_2 = New System.Windows.Forms.GroupBox
        Me._lblLabel_4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblLabel_3 = New System.Windows.Forms.Label
        Me._lblLabel_0 = New System.Windows.Forms.Label
        Me.lblClass = New System.Windows.Forms.Label
        Me.lblPkGroup = New System.Windows.Forms.Label
        Me.fraMemo = New System.Windows.Forms.Panel
        Me.lblShortName = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me._lblLabel_1 = New System.Windows.Forms.Label
        Me.fraTechName = New System.Windows.Forms.Panel
        Me.lblMarinePollutant = New System.Windows.Forms.Label
        Me._lblLabel_6 = New System.Windows.Forms.Label
        Me._lblLabel_7 = New System.Windows.Forms.Label
        Me._lblLabel_10 = New System.Windows.Forms.Label
        Me._lblLabel_12 = New System.Windows.Forms.Label
        Me._lblLabel_13 = New System.Windows.Forms.Label
        Me.lblRQ = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me._fraPanel_2.SuspendLayout()
        Me.fraMemo.SuspendLayout()
        Me.fraTechName.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cboWeightType_2
        '
        Me._cboWeightType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboWeightType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboWeightType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboWeightType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboWeightType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboWeightType_2.Items.AddRange(New Object() {"lbs", "kg"})
        Me._cboWeightType_2.Location = New System.Drawing.Point(640, 100)
        Me._cboWeightType_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._cboWeightType_2.Name = "_cboWeightType_2"
        Me._cboWeightType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboWeightType_2.Size = New System.Drawing.Size(84, 32)
        Me._cboWeightType_2.TabIndex = 6
        Me._cboWeightType_2.Tag = "3"
        '
        '_cboWeightType_1
        '
        Me._cboWeightType_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboWeightType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboWeightType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboWeightType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboWeightType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboWeightType_1.Items.AddRange(New Object() {"lbs", "kg"})
        Me._cboWeightType_1.Location = New System.Drawing.Point(640, 48)
        Me._cboWeightType_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._cboWeightType_1.Name = "_cboWeightType_1"
        Me._cboWeightType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboWeightType_1.Size = New System.Drawing.Size(84, 32)
        Me._cboWeightType_1.TabIndex = 2
        Me._cboWeightType_1.Tag = "3"
        '
        'cboShortName
        '
        Me.cboShortName.BackColor = System.Drawing.SystemColors.Window
        Me.cboShortName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboShortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShortName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboShortName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboShortName.Location = New System.Drawing.Point(280, 8)
        Me.cboShortName.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboShortName.Name = "cboShortName"
        Me.cboShortName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboShortName.Size = New System.Drawing.Size(438, 32)
        Me.cboShortName.TabIndex = 14
        Me.cboShortName.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.cboShortName, "Select a Custom Technical Name.")
        '
        'txtBuildRQ
        '
        Me.txtBuildRQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildRQ.Location = New System.Drawing.Point(0, 96)
        Me.txtBuildRQ.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.txtBuildRQ.Name = "txtBuildRQ"
        Me.txtBuildRQ.Size = New System.Drawing.Size(822, 94)
        Me.txtBuildRQ.TabIndex = 15
        Me.txtBuildRQ.Tag = "6"
        Me.txtBuildRQ.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtBuildRQ, "Modify or Enter a Technical Name.")
        '
        'chkSaveName
        '
        Me.chkSaveName.BackColor = System.Drawing.SystemColors.Control
        Me.chkSaveName.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSaveName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaveName.Location = New System.Drawing.Point(8, 200)
        Me.chkSaveName.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.chkSaveName.Name = "chkSaveName"
        Me.chkSaveName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSaveName.Size = New System.Drawing.Size(162, 32)
        Me.chkSaveName.TabIndex = 16
        Me.chkSaveName.Text = "Save Name"
        Me.ToolTip1.SetToolTip(Me.chkSaveName, "Save Technical Name as a Custom Name")
        Me.chkSaveName.UseVisualStyleBackColor = False
        '
        'cmdTransfer
        '
        Me.cmdTransfer.Location = New System.Drawing.Point(8, 238)
        Me.cmdTransfer.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdTransfer.Name = "cmdTransfer"
        Me.cmdTransfer.Size = New System.Drawing.Size(546, 42)
        Me.cmdTransfer.TabIndex = 13
        Me.cmdTransfer.Text = "Click here when finished selecting Technical Names."
        Me.ToolTip1.SetToolTip(Me.cmdTransfer, "Click here when finished selecting Technical Names.")
        '
        '_txtWeight_1
        '
        Me._txtWeight_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtWeight_1.CustomFormat = ""
        Me._txtWeight_1.DecimalPlaces = 0
        Me._txtWeight_1.FillColor = System.Drawing.SystemColors.Window
        Me._txtWeight_1.FocusSelect = False
        Me._txtWeight_1.Location = New System.Drawing.Point(536, 48)
        Me._txtWeight_1.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtWeight_1.MaxValue = 0
        Me._txtWeight_1.MinValue = 0
        Me._txtWeight_1.MoneyFormat = False
        Me._txtWeight_1.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtWeight_1.Name = "_txtWeight_1"
        Me._txtWeight_1.SelText = ""
        Me._txtWeight_1.Size = New System.Drawing.Size(98, 32)
        Me._txtWeight_1.Spin = CyleNix.clsControls.SpinType.SHORT
        Me._txtWeight_1.SpinChange = 1
        Me._txtWeight_1.TabIndex = 1
        Me._txtWeight_1.Tag = "2"
        Me._txtWeight_1.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtWeight_1.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtWeight_1, "Enter the Weight for the First Technical Name.")
        Me._txtWeight_1.Value = 0
        '
        '_lkpDesc_1
        '
        Me._lkpDesc_1.AllowEdit = False
        Me._lkpDesc_1.Location = New System.Drawing.Point(8, 48)
        Me._lkpDesc_1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me._lkpDesc_1.Name = "_lkpDesc_1"
        Me._lkpDesc_1.SelLength = 0
        Me._lkpDesc_1.SelStart = 0
        Me._lkpDesc_1.SelText = ""
        Me._lkpDesc_1.Size = New System.Drawing.Size(514, 32)
        Me._lkpDesc_1.TabIndex = 0
        Me._lkpDesc_1.TableName = Nothing
        Me._lkpDesc_1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me._lkpDesc_1, "Select the First Technical Name.")
        Me._lkpDesc_1.ToolTip = ""
        Me._lkpDesc_1.UDFLookup = False
        '
        '_lkpDesc_2
        '
        Me._lkpDesc_2.AllowEdit = False
        Me._lkpDesc_2.Location = New System.Drawing.Point(8, 96)
        Me._lkpDesc_2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me._lkpDesc_2.Name = "_lkpDesc_2"
        Me._lkpDesc_2.SelLength = 0
        Me._lkpDesc_2.SelStart = 0
        Me._lkpDesc_2.SelText = ""
        Me._lkpDesc_2.Size = New System.Drawing.Size(514, 32)
        Me._lkpDesc_2.TabIndex = 4
        Me._lkpDesc_2.TableName = Nothing
        Me._lkpDesc_2.Tag = "1"
        Me.ToolTip1.SetToolTip(Me._lkpDesc_2, "Select the Second Technical Name.")
        Me._lkpDesc_2.ToolTip = ""
        Me._lkpDesc_2.UDFLookup = False
        '
        '_lkpDesc_3
        '
        Me._lkpDesc_3.AllowEdit = False
        Me._lkpDesc_3.Location = New System.Drawing.Point(8, 144)
        Me._lkpDesc_3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me._lkpDesc_3.Name = "_lkpDesc_3"
        Me._lkpDesc_3.SelLength = 0
        Me._lkpDesc_3.SelStart = 0
        Me._lkpDesc_3.SelText = ""
        Me._lkpDesc_3.Size = New System.Drawing.Size(514, 32)
        Me._lkpDesc_3.TabIndex = 8
        Me._lkpDesc_3.TableName = Nothing
        Me._lkpDesc_3.Tag = "1"
        Me.ToolTip1.SetToolTip(Me._lkpDesc_3, "Select the Third Technical Name.")
        Me._lkpDesc_3.ToolTip = ""
        Me._lkpDesc_3.UDFLookup = False
        '
        '_txtRQWeight_1
        '
        Me._txtRQWeight_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtRQWeight_1.CustomFormat = ""
        Me._txtRQWeight_1.DecimalPlaces = 0
        Me._txtRQWeight_1.Enabled = False
        Me._txtRQWeight_1.FillColor = System.Drawing.SystemColors.Window
        Me._txtRQWeight_1.FocusSelect = False
        Me._txtRQWeight_1.Location = New System.Drawing.Point(732, 48)
        Me._txtRQWeight_1.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtRQWeight_1.MaxValue = 0
        Me._txtRQWeight_1.MinValue = 0
        Me._txtRQWeight_1.MoneyFormat = False
        Me._txtRQWeight_1.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtRQWeight_1.Name = "_txtRQWeight_1"
        Me._txtRQWeight_1.SelText = ""
        Me._txtRQWeight_1.Size = New System.Drawing.Size(70, 32)
        Me._txtRQWeight_1.Spin = CyleNix.clsControls.SpinType.LONG
        Me._txtRQWeight_1.SpinChange = 1
        Me._txtRQWeight_1.TabIndex = 3
        Me._txtRQWeight_1.Tag = "4"
        Me._txtRQWeight_1.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtRQWeight_1.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtRQWeight_1, "Reportable Quantity Weight for the first material.")
        Me._txtRQWeight_1.Value = 0
        '
        '_txtRQWeight_2
        '
        Me._txtRQWeight_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtRQWeight_2.CustomFormat = ""
        Me._txtRQWeight_2.DecimalPlaces = 0
        Me._txtRQWeight_2.Enabled = False
        Me._txtRQWeight_2.FillColor = System.Drawing.SystemColors.Window
        Me._txtRQWeight_2.FocusSelect = False
        Me._txtRQWeight_2.Location = New System.Drawing.Point(732, 96)
        Me._txtRQWeight_2.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtRQWeight_2.MaxValue = 0
        Me._txtRQWeight_2.MinValue = 0
        Me._txtRQWeight_2.MoneyFormat = False
        Me._txtRQWeight_2.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtRQWeight_2.Name = "_txtRQWeight_2"
        Me._txtRQWeight_2.SelText = ""
        Me._txtRQWeight_2.Size = New System.Drawing.Size(70, 32)
        Me._txtRQWeight_2.Spin = CyleNix.clsControls.SpinType.LONG
        Me._txtRQWeight_2.SpinChange = 1
        Me._txtRQWeight_2.TabIndex = 7
        Me._txtRQWeight_2.Tag = "4"
        Me._txtRQWeight_2.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtRQWeight_2.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtRQWeight_2, "Reportable Quantity Weight for the second material.")
        Me._txtRQWeight_2.Value = 0
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(504, 660)
        Me.cmdNext.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(146, 50)
        Me.cmdNext.TabIndex = 21
        Me.cmdNext.Text = "Next >>"
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Proceed to the next Hazardous Materials screen.")
        '
        '_txtWeight_2
        '
        Me._txtWeight_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtWeight_2.CustomFormat = ""
        Me._txtWeight_2.DecimalPlaces = 0
        Me._txtWeight_2.FillColor = System.Drawing.SystemColors.Window
        Me._txtWeight_2.FocusSelect = False
        Me._txtWeight_2.Location = New System.Drawing.Point(536, 96)
        Me._txtWeight_2.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtWeight_2.MaxValue = 0
        Me._txtWeight_2.MinValue = 0
        Me._txtWeight_2.MoneyFormat = False
        Me._txtWeight_2.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtWeight_2.Name = "_txtWeight_2"
        Me._txtWeight_2.SelText = ""
        Me._txtWeight_2.Size = New System.Drawing.Size(98, 32)
        Me._txtWeight_2.Spin = CyleNix.clsControls.SpinType.SHORT
        Me._txtWeight_2.SpinChange = 1
        Me._txtWeight_2.TabIndex = 5
        Me._txtWeight_2.Tag = "2"
        Me._txtWeight_2.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtWeight_2.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtWeight_2, "Enter the Weight for the Second Technical Name.")
        Me._txtWeight_2.Value = 0
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(16, 660)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 18
        Me.cmdHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Click to display help for this screen.")
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(720, 198)
        Me.cmdClear.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(106, 40)
        Me.cmdClear.TabIndex = 17
        Me.cmdClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.cmdClear, "Clear all Technical Names and Start Over.")
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(344, 660)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(146, 50)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel the Shipment and return to the main screen.")
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(184, 660)
        Me.cmdBack.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(146, 50)
        Me.cmdBack.TabIndex = 19
        Me.cmdBack.Text = "<< Back"
        Me.ToolTip1.SetToolTip(Me.cmdBack, "Return to the last Hazardous Materials Screen.")
        '
        '_txtWeight_3
        '
        Me._txtWeight_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtWeight_3.CustomFormat = ""
        Me._txtWeight_3.DecimalPlaces = 0
        Me._txtWeight_3.FillColor = System.Drawing.SystemColors.Window
        Me._txtWeight_3.FocusSelect = False
        Me._txtWeight_3.Location = New System.Drawing.Point(536, 144)
        Me._txtWeight_3.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtWeight_3.MaxValue = 0
        Me._txtWeight_3.MinValue = 0
        Me._txtWeight_3.MoneyFormat = False
        Me._txtWeight_3.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtWeight_3.Name = "_txtWeight_3"
        Me._txtWeight_3.SelText = ""
        Me._txtWeight_3.Size = New System.Drawing.Size(98, 32)
        Me._txtWeight_3.Spin = CyleNix.clsControls.SpinType.SHORT
        Me._txtWeight_3.SpinChange = 1
        Me._txtWeight_3.TabIndex = 9
        Me._txtWeight_3.Tag = "2"
        Me._txtWeight_3.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtWeight_3.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtWeight_3, "Enter the Weight for the Third Technical Name.")
        Me._txtWeight_3.Value = 0
        '
        '_txtRQWeight_3
        '
        Me._txtRQWeight_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._txtRQWeight_3.CustomFormat = ""
        Me._txtRQWeight_3.DecimalPlaces = 0
        Me._txtRQWeight_3.Enabled = False
        Me._txtRQWeight_3.FillColor = System.Drawing.SystemColors.Window
        Me._txtRQWeight_3.FocusSelect = False
        Me._txtRQWeight_3.Location = New System.Drawing.Point(732, 144)
        Me._txtRQWeight_3.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me._txtRQWeight_3.MaxValue = 0
        Me._txtRQWeight_3.MinValue = 0
        Me._txtRQWeight_3.MoneyFormat = False
        Me._txtRQWeight_3.MouseIcon = System.Windows.Forms.Cursors.Default
        Me._txtRQWeight_3.Name = "_txtRQWeight_3"
        Me._txtRQWeight_3.SelText = ""
        Me._txtRQWeight_3.Size = New System.Drawing.Size(70, 32)
        Me._txtRQWeight_3.Spin = CyleNix.clsControls.SpinType.LONG
        Me._txtRQWeight_3.SpinChange = 1
        Me._txtRQWeight_3.TabIndex = 11
        Me._txtRQWeight_3.Tag = "4"
        Me._txtRQWeight_3.TextColor = System.Drawing.SystemColors.WindowText
        Me._txtRQWeight_3.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me._txtRQWeight_3, "Reportable Quantity Weight for the third material.")
        Me._txtRQWeight_3.Value = 0
        '
        'txtMarinePollutant
        '
        Me.txtMarinePollutant.AllowEdit = False
        Me.txtMarinePollutant.Location = New System.Drawing.Point(8, 190)
        Me.txtMarinePollutant.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.txtMarinePollutant.Name = "txtMarinePollutant"
        Me.txtMarinePollutant.SelLength = 0
        Me.txtMarinePollutant.SelStart = 0
        Me.txtMarinePollutant.SelText = ""
        Me.txtMarinePollutant.Size = New System.Drawing.Size(514, 32)
        Me.txtMarinePollutant.TabIndex = 12
        Me.txtMarinePollutant.TableName = Nothing
        Me.txtMarinePollutant.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.txtMarinePollutant, "Select the Marine Pollutant")
        Me.txtMarinePollutant.ToolTip = ""
        Me.txtMarinePollutant.UDFLookup = False
        '
        '_cboWeightType_3
        '
        Me._cboWeightType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboWeightType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboWeightType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboWeightType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboWeightType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboWeightType_3.Items.AddRange(New Object() {"lbs", "kg"})
        Me._cboWeightType_3.Location = New System.Drawing.Point(640, 148)
        Me._cboWeightType_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._cboWeightType_3.Name = "_cboWeightType_3"
        Me._cboWeightType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboWeightType_3.Size = New System.Drawing.Size(84, 32)
        Me._cboWeightType_3.TabIndex = 10
        Me._cboWeightType_3.Tag = "3"
        '
        'lblMaterial
        '
        Me.lblMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaterial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaterial.Location = New System.Drawing.Point(56, 20)
        Me.lblMaterial.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaterial.Size = New System.Drawing.Size(362, 26)
        Me.lblMaterial.TabIndex = 32
        Me.lblMaterial.Text = "Material Name"
        '
        'lblUNNum
        '
        Me.lblUNNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUNNum.Location = New System.Drawing.Point(664, 20)
        Me.lblUNNum.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblUNNum.Name = "lblUNNum"
        Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUNNum.Size = New System.Drawing.Size(98, 26)
        Me.lblUNNum.TabIndex = 31
        Me.lblUNNum.Text = "UN1090"
        '
        'lblDetailStatus
        '
        Me.lblDetailStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDetailStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailStatus.Location = New System.Drawing.Point(8, 718)
        Me.lblDetailStatus.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDetailStatus.Name = "lblDetailStatus"
        Me.lblDetailStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailStatus.Size = New System.Drawing.Size(834, 34)
        Me.lblDetailStatus.TabIndex = 49
        Me.lblDetailStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCustomerID
        '
        Me.lblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerID.Location = New System.Drawing.Point(120, 46)
        Me.lblCustomerID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerID.Size = New System.Drawing.Size(130, 26)
        Me.lblCustomerID.TabIndex = 30
        Me.lblCustomerID.Text = "Customer"
        '
        'lblModeDesc
        '
        Me.lblModeDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblModeDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeDesc.Location = New System.Drawing.Point(344, 48)
        Me.lblModeDesc.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblModeDesc.Name = "lblModeDesc"
        Me.lblModeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeDesc.Size = New System.Drawing.Size(378, 26)
        Me.lblModeDesc.TabIndex = 29
        Me.lblModeDesc.Text = "Mode Description"
        '
        '_lblLabel_8
        '
        Me._lblLabel_8.AutoSize = True
        Me._lblLabel_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_8.Location = New System.Drawing.Point(6, 48)
        Me._lblLabel_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_8.Name = "_lblLabel_8"
        Me._lblLabel_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_8.Size = New System.Drawing.Size(107, 26)
        Me._lblLabel_8.TabIndex = 28
        Me._lblLabel_8.Text = "Customer"
        Me._lblLabel_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_fraPanel_2
        '
        Me._fraPanel_2.Controls.Add(Me.lblMaterial)
        Me._fraPanel_2.Controls.Add(Me.lblUNNum)
        Me._fraPanel_2.Controls.Add(Me.lblCustomerID)
        Me._fraPanel_2.Controls.Add(Me.lblModeDesc)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_8)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_4)
        Me._fraPanel_2.Controls.Add(Me.Label1)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_3)
        Me._fraPanel_2.Controls.Add(Me._lblLabel_0)
        Me._fraPanel_2.Controls.Add(Me.lblClass)
        Me._fraPanel_2.Controls.Add(Me.lblPkGroup)
        Me._fraPanel_2.Location = New System.Drawing.Point(0, -8)
        Me._fraPanel_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Name = "_fraPanel_2"
        Me._fraPanel_2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._fraPanel_2.Size = New System.Drawing.Size(842, 84)
        Me._fraPanel_2.TabIndex = 52
        Me._fraPanel_2.TabStop = False
        '
        '_lblLabel_4
        '
        Me._lblLabel_4.AutoSize = True
        Me._lblLabel_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_4.Location = New System.Drawing.Point(264, 48)
        Me._lblLabel_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_4.Name = "_lblLabel_4"
        Me._lblLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_4.Size = New System.Drawing.Size(66, 26)
        Me._lblLabel_4.TabIndex = 27
        Me._lblLabel_4.Text = "Mode"
        Me._lblLabel_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 26)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "RQ"
        Me.Label1.Visible = False
        '
        '_lblLabel_3
        '
        Me._lblLabel_3.AutoSize = True
        Me._lblLabel_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_3.Location = New System.Drawing.Point(424, 20)
        Me._lblLabel_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_3.Name = "_lblLabel_3"
        Me._lblLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_3.Size = New System.Drawing.Size(67, 26)
        Me._lblLabel_3.TabIndex = 25
        Me._lblLabel_3.Text = "Class"
        Me._lblLabel_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.AutoSize = True
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(768, 20)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(44, 26)
        Me._lblLabel_0.TabIndex = 24
        Me._lblLabel_0.Text = "PG"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.SystemColors.Control
        Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.ForeColor = System.Drawing.Color.Red
        Me.lblClass.Location = New System.Drawing.Point(496, 20)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClass.Size = New System.Drawing.Size(162, 26)
        Me.lblClass.TabIndex = 23
        Me.lblClass.Text = "2.22/2.22/2.22"
        '
        'lblPkGroup
        '
        Me.lblPkGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPkGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPkGroup.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkGroup.ForeColor = System.Drawing.Color.Red
        Me.lblPkGroup.Location = New System.Drawing.Point(808, 20)
        Me.lblPkGroup.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblPkGroup.Name = "lblPkGroup"
        Me.lblPkGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPkGroup.Size = New System.Drawing.Size(30, 26)
        Me.lblPkGroup.TabIndex = 22
        Me.lblPkGroup.Text = "III"
        '
        'fraMemo
        '
        Me.fraMemo.BackColor = System.Drawing.SystemColors.Control
        Me.fraMemo.Controls.Add(Me.cboShortName)
        Me.fraMemo.Controls.Add(Me.cmdClear)
        Me.fraMemo.Controls.Add(Me.chkSaveName)
        Me.fraMemo.Controls.Add(Me.txtBuildRQ)
        Me.fraMemo.Controls.Add(Me.lblShortName)
        Me.fraMemo.Controls.Add(Me.lblDescription)
        Me.fraMemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraMemo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMemo.Location = New System.Drawing.Point(8, 414)
        Me.fraMemo.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraMemo.Name = "fraMemo"
        Me.fraMemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMemo.Size = New System.Drawing.Size(834, 242)
        Me.fraMemo.TabIndex = 51
        '
        'lblShortName
        '
        Me.lblShortName.BackColor = System.Drawing.SystemColors.Control
        Me.lblShortName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShortName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShortName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShortName.Location = New System.Drawing.Point(16, 16)
        Me.lblShortName.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblShortName.Name = "lblShortName"
        Me.lblShortName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShortName.Size = New System.Drawing.Size(242, 26)
        Me.lblShortName.TabIndex = 44
        Me.lblShortName.Tag = "5"
        Me.lblShortName.Text = "Select Technical Name"
        Me.lblShortName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.Red
        Me.lblDescription.Location = New System.Drawing.Point(8, 64)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(810, 26)
        Me.lblDescription.TabIndex = 43
        Me.lblDescription.Tag = "6"
        Me.lblDescription.Text = "If not listed in hazardous substance table then add technical names here."
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.AutoSize = True
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(544, 8)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(79, 25)
        Me._lblLabel_1.TabIndex = 41
        Me._lblLabel_1.Tag = "2"
        Me._lblLabel_1.Text = "Weight"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fraTechName
        '
        Me.fraTechName.BackColor = System.Drawing.SystemColors.Control
        Me.fraTechName.Controls.Add(Me.lblMarinePollutant)
        Me.fraTechName.Controls.Add(Me.txtMarinePollutant)
        Me.fraTechName.Controls.Add(Me._cboWeightType_3)
        Me.fraTechName.Controls.Add(Me._cboWeightType_2)
        Me.fraTechName.Controls.Add(Me._cboWeightType_1)
        Me.fraTechName.Controls.Add(Me.cmdTransfer)
        Me.fraTechName.Controls.Add(Me._txtWeight_1)
        Me.fraTechName.Controls.Add(Me._lkpDesc_1)
        Me.fraTechName.Controls.Add(Me._lkpDesc_2)
        Me.fraTechName.Controls.Add(Me._lkpDesc_3)
        Me.fraTechName.Controls.Add(Me._txtRQWeight_1)
        Me.fraTechName.Controls.Add(Me._txtRQWeight_2)
        Me.fraTechName.Controls.Add(Me._txtRQWeight_3)
        Me.fraTechName.Controls.Add(Me._txtWeight_2)
        Me.fraTechName.Controls.Add(Me._txtWeight_3)
        Me.fraTechName.Controls.Add(Me._lblLabel_1)
        Me.fraTechName.Controls.Add(Me._lblLabel_6)
        Me.fraTechName.Controls.Add(Me._lblLabel_7)
        Me.fraTechName.Controls.Add(Me._lblLabel_10)
        Me.fraTechName.Controls.Add(Me._lblLabel_12)
        Me.fraTechName.Controls.Add(Me._lblLabel_13)
        Me.fraTechName.Controls.Add(Me.lblRQ)
        Me.fraTechName.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraTechName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTechName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTechName.Location = New System.Drawing.Point(0, 120)
        Me.fraTechName.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.fraTechName.Name = "fraTechName"
        Me.fraTechName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTechName.Size = New System.Drawing.Size(846, 284)
        Me.fraTechName.TabIndex = 50
        '
        'lblMarinePollutant
        '
        Me.lblMarinePollutant.AutoSize = True
        Me.lblMarinePollutant.BackColor = System.Drawing.SystemColors.Control
        Me.lblMarinePollutant.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMarinePollutant.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarinePollutant.ForeColor = System.Drawing.Color.Red
        Me.lblMarinePollutant.Location = New System.Drawing.Point(532, 200)
        Me.lblMarinePollutant.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblMarinePollutant.Name = "lblMarinePollutant"
        Me.lblMarinePollutant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMarinePollutant.Size = New System.Drawing.Size(226, 30)
        Me.lblMarinePollutant.TabIndex = 43
        Me.lblMarinePollutant.Tag = "7"
        Me.lblMarinePollutant.Text = "- Marine Pollutants"
        Me.lblMarinePollutant.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_6
        '
        Me._lblLabel_6.AutoSize = True
        Me._lblLabel_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_6.Location = New System.Drawing.Point(806, 56)
        Me._lblLabel_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_6.Name = "_lblLabel_6"
        Me._lblLabel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_6.Size = New System.Drawing.Size(39, 25)
        Me._lblLabel_6.TabIndex = 40
        Me._lblLabel_6.Text = "lbs"
        Me._lblLabel_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_7
        '
        Me._lblLabel_7.AutoSize = True
        Me._lblLabel_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_7.Location = New System.Drawing.Point(750, 8)
        Me._lblLabel_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_7.Name = "_lblLabel_7"
        Me._lblLabel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_7.Size = New System.Drawing.Size(45, 25)
        Me._lblLabel_7.TabIndex = 39
        Me._lblLabel_7.Tag = "4"
        Me._lblLabel_7.Text = "RQ"
        Me._lblLabel_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_10
        '
        Me._lblLabel_10.AutoSize = True
        Me._lblLabel_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_10.Location = New System.Drawing.Point(806, 104)
        Me._lblLabel_10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_10.Name = "_lblLabel_10"
        Me._lblLabel_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_10.Size = New System.Drawing.Size(39, 25)
        Me._lblLabel_10.TabIndex = 38
        Me._lblLabel_10.Text = "lbs"
        Me._lblLabel_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_12
        '
        Me._lblLabel_12.AutoSize = True
        Me._lblLabel_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_12.Location = New System.Drawing.Point(806, 152)
        Me._lblLabel_12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_12.Name = "_lblLabel_12"
        Me._lblLabel_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_12.Size = New System.Drawing.Size(39, 25)
        Me._lblLabel_12.TabIndex = 37
        Me._lblLabel_12.Text = "lbs"
        Me._lblLabel_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_13
        '
        Me._lblLabel_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_13.Location = New System.Drawing.Point(8, 8)
        Me._lblLabel_13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_13.Name = "_lblLabel_13"
        Me._lblLabel_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_13.Size = New System.Drawing.Size(498, 26)
        Me._lblLabel_13.TabIndex = 36
        Me._lblLabel_13.Tag = "1"
        Me._lblLabel_13.Text = "Select Hazardous Substances if Required (RQ)"
        '
        'lblRQ
        '
        Me.lblRQ.AutoSize = True
        Me.lblRQ.BackColor = System.Drawing.SystemColors.Control
        Me.lblRQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRQ.ForeColor = System.Drawing.Color.Red
        Me.lblRQ.Location = New System.Drawing.Point(570, 248)
        Me.lblRQ.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblRQ.Name = "lblRQ"
        Me.lblRQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRQ.Size = New System.Drawing.Size(278, 25)
        Me.lblRQ.TabIndex = 35
        Me.lblRQ.Text = "REPORTABLE QUANTITY"
        Me.lblRQ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblRQ.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(0, 80)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(848, 40)
        Me.lblTitle.TabIndex = 48
        Me.lblTitle.Text = "Technical Names"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShipWizRQ
        '
        Me.AcceptButton = Me.cmdNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(850, 764)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDetailStatus)
        Me.Controls.Add(Me._fraPanel_2)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.fraMemo)
        Me.Controls.Add(Me.fraTechName)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipWizRQ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Haz-Shipper Package Creation"
        Me.ToolTip1.SetToolTip(Me, "Enter or select the technical names for this material.  You can save the technica" & _
                "l name for later use.")
        Me._fraPanel_2.ResumeLayout(False)
        Me._fraPanel_2.PerformLayout()
        Me.fraMemo.ResumeLayout(False)
        Me.fraTechName.ResumeLayout(False)
        Me.fraTechName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _cboWeightType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboWeightType_1 As System.Windows.Forms.ComboBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cboShortName As System.Windows.Forms.ComboBox
    Public WithEvents txtBuildRQ As System.Windows.Forms.RichTextBox
    Public WithEvents chkSaveName As System.Windows.Forms.CheckBox
    Public WithEvents _cboWeightType_3 As System.Windows.Forms.ComboBox
    Public WithEvents cmdTransfer As System.Windows.Forms.Button
    Public WithEvents _txtWeight_1 As CyleNix.ctlDoubleBox
    Public WithEvents _lkpDesc_1 As IxvaRio.ctlLookup
    Public WithEvents _lkpDesc_2 As IxvaRio.ctlLookup
    Public WithEvents _lkpDesc_3 As IxvaRio.ctlLookup
    Public WithEvents lblMaterial As System.Windows.Forms.Label
    Public WithEvents _txtRQWeight_1 As CyleNix.ctlDoubleBox
    Public WithEvents _txtRQWeight_2 As CyleNix.ctlDoubleBox
    Public WithEvents lblUNNum As System.Windows.Forms.Label
    Public WithEvents lblDetailStatus As System.Windows.Forms.Label
    Public WithEvents lblCustomerID As System.Windows.Forms.Label
    Public WithEvents lblModeDesc As System.Windows.Forms.Label
    Public WithEvents _lblLabel_8 As System.Windows.Forms.Label
    Public WithEvents _fraPanel_2 As System.Windows.Forms.GroupBox
    Public WithEvents _lblLabel_4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_3 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    Public WithEvents lblClass As System.Windows.Forms.Label
    Public WithEvents lblPkGroup As System.Windows.Forms.Label
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents _txtWeight_2 As CyleNix.ctlDoubleBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents fraMemo As System.Windows.Forms.Panel
    Public WithEvents lblShortName As System.Windows.Forms.Label
    Public WithEvents lblDescription As System.Windows.Forms.Label
    Public WithEvents _txtWeight_3 As CyleNix.ctlDoubleBox
    Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
    Public WithEvents fraTechName As System.Windows.Forms.Panel
    Public WithEvents _txtRQWeight_3 As CyleNix.ctlDoubleBox
    Public WithEvents _lblLabel_6 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_7 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_10 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_12 As System.Windows.Forms.Label
    Public WithEvents _lblLabel_13 As System.Windows.Forms.Label
    Public WithEvents lblRQ As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblMarinePollutant As System.Windows.Forms.Label
    Public WithEvents txtMarinePollutant As IxvaRio.ctlLookup
End Class
