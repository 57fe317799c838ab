''' <summary>
''' Properties of one group's access to a security node: whether the group may only view it. frmSecurityGroups
''' sets ViewOnly, shows the form and reads ViewOnly back.
''' </summary>
Public Class frmGrpProperties
    Inherits System.Windows.Forms.Form

    Private chkViewOnly As New CheckBox
    Private WithEvents cmdOK As New Button

    Public Sub New()
        chkViewOnly.Text = "View Only"
        chkViewOnly.SetBounds(12, 12, 160, 20)
        cmdOK.Text = "OK"
        cmdOK.SetBounds(60, 44, 75, 23)
        Controls.AddRange(New Control() {chkViewOnly, cmdOK})
        Text = "Group Properties"
        ClientSize = New Size(200, 78)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = cmdOK
    End Sub

    Public Property ViewOnly As Boolean
        Get
            Return chkViewOnly.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkViewOnly.Checked = Value
        End Set
    End Property

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Close()
    End Sub
End Class
