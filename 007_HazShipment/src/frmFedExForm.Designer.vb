<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFedExForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFedExForm))
		Me.cmdPreview = New System.Windows.Forms.Button
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.lblWeight = New System.Windows.Forms.Label
		Me.lblUPSBuild = New System.Windows.Forms.Label
		Me.lblPackGroup = New System.Windows.Forms.Label
		Me.lblUNNum = New System.Windows.Forms.Label
		Me.lblClass = New System.Windows.Forms.Label
		Me.lblUPSName = New System.Windows.Forms.Label
		Me.lblCompanyFedExNum = New System.Windows.Forms.Label
		Me.lblEmergencyNum = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdPreview.Location = New System.Drawing.Point(245, 275)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.Size = New System.Drawing.Size(93, 25)
		Me.cmdPreview.TabIndex = 14
		Me.cmdPreview.Text = "Preview/Align"
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdHelp.Location = New System.Drawing.Point(-1, 275)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(67, 25)
		Me.cmdHelp.TabIndex = 16
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdPrint.Location = New System.Drawing.Point(149, 275)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(93, 25)
		Me.cmdPrint.TabIndex = 13
		Me.cmdPrint.Text = "Print"
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Location = New System.Drawing.Point(403, 275)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(89, 25)
		Me.cmdExit.TabIndex = 15
		Me.cmdExit.Text = "Exit"
		Me.lblWeight.BackColor = System.Drawing.Color.Transparent
		Me.lblWeight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWeight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWeight.Location = New System.Drawing.Point(28, 244)
		Me.lblWeight.Name = "lblWeight"
		Me.lblWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWeight.Size = New System.Drawing.Size(69, 13)
		Me.lblWeight.TabIndex = 24
		Me.lblWeight.Text = "Weight"
		Me.lblUPSBuild.BackColor = System.Drawing.Color.Transparent
		Me.lblUPSBuild.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUPSBuild.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUPSBuild.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUPSBuild.Location = New System.Drawing.Point(136, 244)
		Me.lblUPSBuild.Name = "lblUPSBuild"
		Me.lblUPSBuild.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUPSBuild.Size = New System.Drawing.Size(333, 13)
		Me.lblUPSBuild.TabIndex = 23
		Me.lblUPSBuild.Text = "UPS Build"
		Me.lblPackGroup.BackColor = System.Drawing.Color.Transparent
		Me.lblPackGroup.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPackGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPackGroup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPackGroup.Location = New System.Drawing.Point(435, 207)
		Me.lblPackGroup.Name = "lblPackGroup"
		Me.lblPackGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPackGroup.Size = New System.Drawing.Size(21, 13)
		Me.lblPackGroup.TabIndex = 22
		Me.lblPackGroup.Text = "PG"
		Me.lblUNNum.BackColor = System.Drawing.Color.Transparent
		Me.lblUNNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUNNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUNNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUNNum.Location = New System.Drawing.Point(328, 208)
		Me.lblUNNum.Name = "lblUNNum"
		Me.lblUNNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUNNum.Size = New System.Drawing.Size(69, 13)
		Me.lblUNNum.TabIndex = 21
		Me.lblUNNum.Text = "UN #"
		Me.lblClass.BackColor = System.Drawing.Color.Transparent
		Me.lblClass.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblClass.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblClass.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblClass.Location = New System.Drawing.Point(92, 208)
		Me.lblClass.Name = "lblClass"
		Me.lblClass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblClass.Size = New System.Drawing.Size(101, 13)
		Me.lblClass.TabIndex = 20
		Me.lblClass.Text = "Class"
		Me.lblUPSName.BackColor = System.Drawing.Color.Transparent
		Me.lblUPSName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUPSName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUPSName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUPSName.Location = New System.Drawing.Point(24, 96)
		Me.lblUPSName.Name = "lblUPSName"
		Me.lblUPSName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUPSName.Size = New System.Drawing.Size(457, 65)
		Me.lblUPSName.TabIndex = 19
		Me.lblUPSName.Text = "UPS Name"
		Me.lblCompanyFedExNum.BackColor = System.Drawing.Color.Transparent
		Me.lblCompanyFedExNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCompanyFedExNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCompanyFedExNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCompanyFedExNum.Location = New System.Drawing.Point(28, 52)
		Me.lblCompanyFedExNum.Name = "lblCompanyFedExNum"
		Me.lblCompanyFedExNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCompanyFedExNum.Size = New System.Drawing.Size(157, 13)
		Me.lblCompanyFedExNum.TabIndex = 18
		Me.lblCompanyFedExNum.Text = "FedEx Number"
		Me.lblEmergencyNum.BackColor = System.Drawing.Color.Transparent
		Me.lblEmergencyNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEmergencyNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmergencyNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEmergencyNum.Location = New System.Drawing.Point(284, 52)
		Me.lblEmergencyNum.Name = "lblEmergencyNum"
		Me.lblEmergencyNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEmergencyNum.Size = New System.Drawing.Size(157, 13)
		Me.lblEmergencyNum.TabIndex = 17
		Me.lblEmergencyNum.Text = "Emergency Number"
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(0, 0)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(505, 267)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Image1.TabIndex = 25
		Me.Image1.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(494, 308)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdPreview)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.lblWeight)
		Me.Controls.Add(Me.lblUPSBuild)
		Me.Controls.Add(Me.lblPackGroup)
		Me.Controls.Add(Me.lblUNNum)
		Me.Controls.Add(Me.lblClass)
		Me.Controls.Add(Me.lblUPSName)
		Me.Controls.Add(Me.lblCompanyFedExNum)
		Me.Controls.Add(Me.lblEmergencyNum)
		Me.Controls.Add(Me.Image1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmFedExForm"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "FedEx Form"
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents lblWeight As System.Windows.Forms.Label
	Public WithEvents lblUPSBuild As System.Windows.Forms.Label
	Public WithEvents lblPackGroup As System.Windows.Forms.Label
	Public WithEvents lblUNNum As System.Windows.Forms.Label
	Public WithEvents lblClass As System.Windows.Forms.Label
	Public WithEvents lblUPSName As System.Windows.Forms.Label
	Public WithEvents lblCompanyFedExNum As System.Windows.Forms.Label
	Public WithEvents lblEmergencyNum As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
#End Region
End Class
