' Hosts the group users control, handing it the caller's database layer, security object and group
' number on load, and closes when the control raises CommandExit.
Option Compare Text

Public Class frmGroupUsers
	Public GroupNbr As Long

	'Database Variables
	Public objCommonDB As CommonDBLayer.clsCommonDBLayer
	Public objSecurity As CommonSystem.clsSecurity


	Private Sub ctlGroupUsers1_CommandExit() Handles CtlGroupUsers1.CommandExit
		Me.Close()
	End Sub

	Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With CtlGroupUsers1
			.objCommonDB = Me.objCommonDB
			.objSecurity = Me.objSecurity
			.GroupNbr = Me.GroupNbr
		End With
	End Sub
End Class
