Option Compare Text

Public Class frmGroundAir
	'To Display Daily Gorund Air Update Screen
	'Gets needed information from the End of Day Procedure
	Public Response As Integer ' IS this the read code for this screen? Need to be 6 or '7' For Unknown

	Public UPSType As Integer 'User indicated choice, 1- Ground, 2- Air
	Public Title As String

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		ShowHelp(Me, ToolTip1, "", False, False)
	End Sub


	Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
		Me.Close()
	End Sub

	Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
		Response = MsgBoxResult.Yes
		' Ground is checked by default, so OK without a change gives 1.
		UPSType = CInt(IIf(optGround.Checked, 1, 2))
		Me.Close()
	End Sub

	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Cancel, or closing without OK, leaves Response at No and UPSType at 0, so callers check
		' Response before using UPSType.
		Response = MsgBoxResult.No 'NOT DONE
		lblTitle.Text = Title
		UPSType = 0
	End Sub

End Class
