' Shows NotifyMessage in a label until OK closes the form.
Option Explicit On
Public Class frmNotify
    Public NotifyMessage As String

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' NotifyMessage must be set before the form loads, because changes made after that are not
    ''' displayed.
    ''' </summary>
    Private Sub frmNotify_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblNotify.Text = NotifyMessage
    End Sub
End Class
