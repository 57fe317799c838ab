' Lets the user pick one cert from an Arrayset the caller supplies. Loading lists each row by name
' and keeps its ID in the item's Tag. OK or a double-click copies that ID into CertID and closes
' the form.
Option Strict Off
Option Explicit On
Imports CommonDBLayer
Public Class frmSelectCert
	Inherits System.Windows.Forms.Form
	
	Public arsCert As Arrayset = Nothing
	''' <summary>
	''' This is set only when OK succeeds, so closing the form any other way leaves it at whatever
	''' value it held before.
	''' </summary>
	Public CertID As Integer
	
	Private Sub cmdOK_Click(ByVal session As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		If IsNothing(lstCert.SelectedItem) Then
			MsgBox("Please Select a Cert!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper)")
		Else
			Dim blah As ListViewItem = lstCert.SelectedItem
			CertID = blah.Tag
			Me.Close()
		End If
	End Sub
	
	Private Sub Form_Load(ByVal session As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' With ListViewItem entries in a list box, this makes each entry show its Text, which is
		' the cert name.
		Me.lstCert.DisplayMember = "Text"
		' The caller must assign arsCert before the form loads. MoveFirst rewinds a set that may
		' already have been read, so every row is still listed.
		With arsCert
			.MoveFirst()
			Do While Not .EOF
				Dim item As New ListViewItem
				item.Text = .Fields("CertName").Value
				item.Tag = .Fields("CertID").Value
				lstCert.Items.Add(item)
				.MoveNext()
			Loop
		End With
	End Sub

  Private Sub lstCert_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCert.DoubleClick
    Call Me.cmdOK_Click(sender, e)
  End Sub

  
End Class
