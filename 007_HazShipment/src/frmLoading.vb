Option Compare Text

Public Class frmLoading

	'frmLoading is used just to let you know something is loading
	Private Sub frmLoading_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Processes pending window messages before the form is first shown.
		System.Windows.Forms.Application.DoEvents()

	End Sub

End Class
