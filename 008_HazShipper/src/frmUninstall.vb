''' <summary>
''' Opened by the command line UNINSTALLHAZ before any login: after a Yes it marks every company of the database
''' Uninstalled, so that ValidRegistration asks for a key before Haz-Shipper runs again.
''' </summary>
Public Class frmUninstall
    Inherits System.Windows.Forms.Form

    Public Sys As clsSystem

    Public WithEvents lblMessage As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 48),
        .Text = "Uninstall Haz-Shipper from this database?" & vbCrLf & "Haz-Shipper will need a key from Larkspur Compliance Group to run again."}
    Public WithEvents cmdYes As New Button With {.Location = New Point(184, 70), .Size = New Size(90, 25), .Text = "&Yes"}
    Public WithEvents cmdNo As New Button With {.Location = New Point(282, 70), .Size = New Size(90, 25), .Text = "&No"}

    Public Sub New()
        MyBase.New()
        Me.Text = "Uninstall Haz-Shipper"
        Me.ClientSize = New Size(384, 106)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {lblMessage, cmdYes, cmdNo})
        Me.CancelButton = cmdNo
    End Sub

    Private Sub cmdYes_Click(sender As Object, e As EventArgs) Handles cmdYes.Click
        If Sys.objCommonDB.ExecuteSQL("UPDATE Company SET Uninstalled = 1") Then
            MsgBox("Haz-Shipper has been uninstalled!", MsgBoxStyle.Information, "Haz-Shipper")
        End If
        Me.Close()
    End Sub

    Private Sub cmdNo_Click(sender As Object, e As EventArgs) Handles cmdNo.Click
        Me.Close()
    End Sub

End Class
