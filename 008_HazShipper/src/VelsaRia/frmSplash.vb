' Splash form that writes a fixed version number on each activation and opens the mail client or
' browser when a contact label is clicked, showing any launch error in a message box.
Option Compare Text

Imports HazShipper
Namespace Global.VelsaRia
Public Class frmSplash
	Inherits System.Windows.Forms.Form
	Private Sub Form_Activate() Handles MyBase.Activated
		lblVersionNumber.Text = Trim("27.09")
		Me.BringToFront()
	End Sub
	Private Sub lblEMail_Click() Handles lblEMail.Click
		' If Process.Start fails, control jumps to ErrHandler, which shows the error number and
		' text instead of letting the error escape the click handler.
		On Error GoTo ErrHandler
		Process.Start("mailto:Hazmat@VelsaRia.example")
		Exit Sub
ErrHandler:
		MsgBox("Error: " & Err.Number & " " & Err.Description)
	End Sub
	Private Sub lblWeb_Click() Handles lblWeb.Click
		On Error GoTo ErrHandler
		Process.Start("http://www.VelsaRia.example")
		Exit Sub
ErrHandler:
		MsgBox("Error: " & Err.Number & " " & Err.Description)
	End Sub
	Private Sub frmSplash_ImeModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Runs when the form loads, replacing the designer's fixed year with the current one.
        _lblLabel_2.Text = "Copyright ©" & Year(Now)
    End Sub
End Class
End Namespace
