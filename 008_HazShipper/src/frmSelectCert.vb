' Lists certificates from arsCert, which the caller must set before showing the form, and returns
' the chosen CertID.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmSelectCert

    Public arsCert As CommonDBLayer.Arrayset = Nothing
    Public CertID As Integer

    Private Sub cmdOK_Click(ByVal session As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim lstUsed As ListViewItem

        If IsNothing(Me.lstCert.SelectedItem) Then

            MsgBox("Please Select a Cert!", MsgBoxStyle.Exclamation, "Haz-Shipper)")
            Exit Sub

        End If

        lstUsed = Me.lstCert.SelectedItem

        ' If the form closes any other way, CertID keeps its previous value, which is 0 if it was
        ' never set.
        Me.CertID = lstUsed.Tag

        Me.Close()

    End Sub

    Private Sub Form_Load(ByVal session As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Item As ListViewItem

        ' The list holds ListViewItems, so their Text property is shown.
        Me.lstCert.DisplayMember = "Text"

        With Me.arsCert

            ' Walks the whole recordset from the start, putting CertName in the text and CertID in
            ' the Tag.
            .MoveFirst()

            Do While Not .EOF

                Item = New ListViewItem
                Item.Text = .DefField("CertName").Value
                Item.Tag = .DefField("CertID").Value

                Me.lstCert.Items.Add(Item)

                .MoveNext()

            Loop

        End With

    End Sub

    Private Sub lstCert_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCert.DoubleClick
        ' Double-click acts like OK, including the warning when nothing is selected.
        cmdOK_Click(sender, e)
    End Sub

End Class
