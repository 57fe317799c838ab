<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipReplicate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipReplicate))
        Me.cboForm = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtNum = New CyleNix.ctlDoubleBox
        Me.txtCopies = New CyleNix.ctlDoubleBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.prgReplicate = New System.Windows.Forms.ProgressBar
        Me._lblLabel_1 = New System.Windows.Forms.Label
        Me._lblLabel_0 = New System.Windows.Forms.Label
        Me.lblCopies = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cboForm
        '
        Me.cboForm.BackColor = System.Drawing.SystemColors.Window
        Me.cboForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboForm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboForm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboForm.Location = New System.Drawing.Point(222, 76)
        Me.cboForm.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cboForm.Name = "cboForm"
        Me.cboForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboForm.Size = New System.Drawing.Size(394, 32)
        Me.cboForm.TabIndex = 2
        Me.cboForm.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.cboForm, "Select the type of report to auto generate to the default printer.")
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(354, 248)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(130, 50)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel and go back to the main shipment screen.")
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(210, 248)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(130, 50)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.cmdOK, "Start the replication process.")
        '
        'txtNum
        '
        Me.txtNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNum.CustomFormat = ""
        Me.txtNum.DecimalPlaces = 0
        Me.txtNum.FillColor = System.Drawing.SystemColors.Window
        Me.txtNum.FocusSelect = False
        Me.txtNum.Location = New System.Drawing.Point(222, 28)
        Me.txtNum.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtNum.MaxValue = 0
        Me.txtNum.MinValue = 0
        Me.txtNum.MoneyFormat = False
        Me.txtNum.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtNum.Name = "txtNum"
        Me.txtNum.SelText = ""
        Me.txtNum.Size = New System.Drawing.Size(106, 32)
        Me.txtNum.Spin = CyleNix.clsControls.SpinType.none
        Me.txtNum.SpinChange = 1
        Me.txtNum.TabIndex = 1
        Me.txtNum.Tag = "1"
        Me.txtNum.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtNum.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtNum, "Enter the # of times to replicate this this shipment.")
        Me.txtNum.Value = 0
        '
        'txtCopies
        '
        Me.txtCopies.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCopies.CustomFormat = ""
        Me.txtCopies.DecimalPlaces = 0
        Me.txtCopies.FillColor = System.Drawing.SystemColors.Window
        Me.txtCopies.FocusSelect = False
        Me.txtCopies.Location = New System.Drawing.Point(222, 128)
        Me.txtCopies.Margin = New System.Windows.Forms.Padding(12, 12, 12, 12)
        Me.txtCopies.MaxValue = 0
        Me.txtCopies.MinValue = 0
        Me.txtCopies.MoneyFormat = False
        Me.txtCopies.MouseIcon = System.Windows.Forms.Cursors.Default
        Me.txtCopies.Name = "txtCopies"
        Me.txtCopies.SelText = ""
        Me.txtCopies.Size = New System.Drawing.Size(106, 32)
        Me.txtCopies.Spin = CyleNix.clsControls.SpinType.Up
        Me.txtCopies.SpinChange = 1
        Me.txtCopies.TabIndex = 3
        Me.txtCopies.Tag = "3"
        Me.txtCopies.TextColor = System.Drawing.SystemColors.WindowText
        Me.txtCopies.ToolTip = ""
        Me.ToolTip1.SetToolTip(Me.txtCopies, "Enter the number of copies for each report to print.")
        Me.txtCopies.Value = 1
        '
        'cmdHelp
        '
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHelp.Location = New System.Drawing.Point(8, 248)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(134, 50)
        Me.cmdHelp.TabIndex = 66
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Show help for this screen.")
        '
        'prgReplicate
        '
        Me.prgReplicate.Location = New System.Drawing.Point(86, 188)
        Me.prgReplicate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.prgReplicate.Name = "prgReplicate"
        Me.prgReplicate.Size = New System.Drawing.Size(538, 34)
        Me.prgReplicate.TabIndex = 4
        Me.prgReplicate.Visible = False
        '
        '_lblLabel_1
        '
        Me._lblLabel_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_1.Location = New System.Drawing.Point(34, 84)
        Me._lblLabel_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_1.Name = "_lblLabel_1"
        Me._lblLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_1.Size = New System.Drawing.Size(170, 26)
        Me._lblLabel_1.TabIndex = 13
        Me._lblLabel_1.Tag = "2"
        Me._lblLabel_1.Text = "Type of Report"
        Me._lblLabel_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabel_0
        '
        Me._lblLabel_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabel_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabel_0.Location = New System.Drawing.Point(30, 36)
        Me._lblLabel_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me._lblLabel_0.Name = "_lblLabel_0"
        Me._lblLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabel_0.Size = New System.Drawing.Size(170, 26)
        Me._lblLabel_0.TabIndex = 10
        Me._lblLabel_0.Tag = "1"
        Me._lblLabel_0.Text = "# of Shipments"
        Me._lblLabel_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCopies
        '
        Me.lblCopies.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopies.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopies.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopies.Location = New System.Drawing.Point(30, 136)
        Me.lblCopies.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCopies.Name = "lblCopies"
        Me.lblCopies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopies.Size = New System.Drawing.Size(170, 26)
        Me.lblCopies.TabIndex = 15
        Me.lblCopies.Tag = "3"
        Me.lblCopies.Text = "Copies"
        Me.lblCopies.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmShipReplicate
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(654, 314)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.txtCopies)
        Me.Controls.Add(Me.lblCopies)
        Me.Controls.Add(Me.cboForm)
        Me.Controls.Add(Me.prgReplicate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtNum)
        Me.Controls.Add(Me._lblLabel_1)
        Me.Controls.Add(Me._lblLabel_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmShipReplicate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Replicate Shipments"
        Me.ToolTip1.SetToolTip(Me, "This screen allows you to replicate the selected shipment and send it paperowrk t" & _
                "o the default printer.  You can select the report (shipping papers) and the # of" & _
                " copies per report to print.")
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cboForm As System.Windows.Forms.ComboBox
    Public WithEvents prgReplicate As System.Windows.Forms.ProgressBar
    Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtNum As CyleNix.ctlDoubleBox
	Public WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblLabel_0 As System.Windows.Forms.Label
    Public WithEvents txtCopies As CyleNix.ctlDoubleBox
    Public WithEvents lblCopies As System.Windows.Forms.Label
	Public WithEvents cmdHelp As System.Windows.Forms.Button
#End Region
End Class
