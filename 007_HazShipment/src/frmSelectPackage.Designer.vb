<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectPackage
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents lstPackages As System.Windows.Forms.ListView
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Test")
    Me.cmdCancel = New System.Windows.Forms.Button
    Me.cmdOK = New System.Windows.Forms.Button
    Me.lstPackages = New System.Windows.Forms.ListView
    Me.SuspendLayout()
    '
    'cmdCancel
    '
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Location = New System.Drawing.Point(297, 193)
    Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(91, 31)
    Me.cmdCancel.TabIndex = 5
    Me.cmdCancel.Text = "Cancel"
    '
    'cmdOK
    '
    Me.cmdOK.Location = New System.Drawing.Point(197, 193)
    Me.cmdOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(91, 31)
    Me.cmdOK.TabIndex = 4
    Me.cmdOK.Text = "OK"
    '
    'lstPackages
    '
    Me.lstPackages.CheckBoxes = True
    Me.lstPackages.FullRowSelect = True
    Me.lstPackages.HideSelection = False
    ListViewItem1.Checked = True
    ListViewItem1.StateImageIndex = 1
    Me.lstPackages.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
    Me.lstPackages.Location = New System.Drawing.Point(9, 9)
    Me.lstPackages.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.lstPackages.Name = "lstPackages"
    Me.lstPackages.Size = New System.Drawing.Size(546, 176)
    Me.lstPackages.TabIndex = 6
    Me.lstPackages.UseCompatibleStateImageBehavior = False
    Me.lstPackages.View = System.Windows.Forms.View.List
    '
    'frmSelectPackage
    '
    Me.AcceptButton = Me.cmdOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoSize = True
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(568, 235)
    Me.ControlBox = False
    Me.Controls.Add(Me.lstPackages)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOK)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.Name = "frmSelectPackage"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Select Package for Overpack"
    Me.ResumeLayout(False)

  End Sub
#End Region 
End Class
