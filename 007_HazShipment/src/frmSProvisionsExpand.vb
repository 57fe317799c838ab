' Shows one special provision: Load puts SPCode in the window title and SPDescription in the text
' box, and both must be set before ShowDialog. Resize keeps the text box filling the client area
' above a centred OK button.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Public Class frmSProvisionsExpand
	Inherits System.Windows.Forms.Form
    Public SPCode As String
    Public SPDescription As String

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

	Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = "Special Provision (" & SPCode & ")"
        txtSpecialProvision.Text = SPDescription
	End Sub
	
	Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        txtSpecialProvision.Top = 0
        txtSpecialProvision.Left = 0
        txtSpecialProvision.Width = Utility.Max(ClientSize.Width, 0)
        ' Leaves room for the button plus 10 pixels, clamped at zero so a very small window never
        ' gets a negative height.
        txtSpecialProvision.Height = Utility.Max(ClientSize.Height - cmdOK.Height - 10, 0)
        ' The button sits 5 pixels below the text box, in the middle of the 10-pixel gap reserved
        ' above.
        cmdOK.Top = txtSpecialProvision.Height + 5
        cmdOK.Left = ClientSize.Width \ 2 - cmdOK.Width \ 2
	End Sub
End Class
