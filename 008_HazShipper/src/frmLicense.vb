' Shows License.rtf from the application folder maximized; resizing keeps the text box filling the
' client area above a centered OK button that closes the form.
Option Compare Text

Public Class frmLicense

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	Private Sub frmLicense_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'READ THE RTF FILE..............
		txtLicense.LoadFile((AppPath() & "\License.rtf"))
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
	End Sub

	Private Sub frmLicense_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Max clamps at zero so a very small window never gives negative sizes.
		txtLicense.Width = Max(ClientSize.Width - txtLicense.Left * 2, 0)
		txtLicense.Height = Max(ClientSize.Height - txtLicense.Top - cmdOK.Height, 0)
		cmdOK.Top = txtLicense.Top + txtLicense.Height
		cmdOK.Left = ClientSize.Width \ 2 - cmdOK.Width \ 2
	End Sub

End Class
