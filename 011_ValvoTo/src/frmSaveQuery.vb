Imports CommonDBLayer

''' <summary>
''' Asks for the name to save the query (or named search) under and saves it through QBParent: its
''' display fields (SelectSave) and its filter (WhereSave). The query's own name keeps its row; another
''' name saves a new query, or replaces the screen's query of that name.
''' </summary>
Public Class frmSaveQuery
    Inherits System.Windows.Forms.Form

    Public QBParent As ctlQueryBuilder
    Public QueryID As String = ""
    Public QueryRowID As Long
    Public SearchOnly As Boolean
    Public TableNumber As Long
    Public objQBCommonDB As clsCommonDBLayer

    Private lblName As New Label
    Private txtName As New TextBox
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        ClientSize = New Size(330, 80)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        lblName.SetBounds(8, 12, 60, 20)
        txtName.SetBounds(72, 10, 250, 20)
        txtName.MaxLength = 50
        cmdOK.SetBounds(166, 44, 75, 26)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(247, 44, 75, 26)
        cmdCancel.Text = "Cancel"
        Controls.AddRange(New Control() {lblName, txtName, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    Private Sub frmSaveQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = IIf(SearchOnly, "Save Named Search", "Save Query")
        lblName.Text = "Name:"
        txtName.Text = QueryID
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim strName As String = Trim(txtName.Text)
        Dim lngRowID As Long = QueryRowID

        If Len(strName) = 0 Then
            MsgBox("Please Enter a Name!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If strName <> QueryID Then lngRowID = 0
        QBParent.SelectSave(strName, lngRowID)
        QBParent.WhereSave(lngRowID)
        QBParent.QueryID(lngRowID) = strName
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
