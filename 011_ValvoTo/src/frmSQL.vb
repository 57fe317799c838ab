''' <summary>
''' Shows the SQL the query builder built (SQLString), read-only, for the user to read or copy.
''' </summary>
Public Class frmSQL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set this before the form is shown, because the Load handler copies it into the box only
    ''' once, so later changes do not update the text.
    ''' </summary>
    Public SQLString As String = ""

    Private WithEvents txtSQL As New TextBox
    Private WithEvents cmdClose As New Button

    Public Sub New()
        Text = "SQL"
        ClientSize = New Size(520, 260)
        StartPosition = FormStartPosition.CenterParent
        txtSQL.SetBounds(8, 8, 504, 208)
        txtSQL.Multiline = True
        txtSQL.ReadOnly = True
        txtSQL.ScrollBars = ScrollBars.Vertical
        ' With all four sides anchored, the box grows with the form, and the Close button,
        ' anchored bottom-right, keeps its corner.
        txtSQL.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        cmdClose.SetBounds(437, 224, 75, 26)
        cmdClose.Text = "Close"
        cmdClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Controls.AddRange(New Control() {txtSQL, cmdClose})
        ' Pressing Escape clicks cmdClose, and its handler closes the form.
        CancelButton = cmdClose
    End Sub

    Private Sub frmSQL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtSQL.Text = SQLString
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
