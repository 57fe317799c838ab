Imports CommonDBLayer

''' <summary>
''' Writes the query's result to a text file (WriteTextFile): fixed width, comma separated ("C") or tab
''' separated ("T"), with or without a header line of column titles.
''' </summary>
Public Class frmFileOutput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The members from here to intDBType are not used by the form itself; OK passes them unchanged
    ''' to WriteTextFile, so set them before showing the form.
    ''' </summary>
    Public objSWCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    Public objQBFields As Collection
    Public TableNumber As Long
    Public colSelect As Collection
    Public colWhere As Collection
    Public WhereClause As String = ""
    Public UseWhereForJoins As Boolean
    Public intDBType As Integer

    Private lblFile As New Label
    Private txtFile As New TextBox
    Private WithEvents cmdBrowse As New Button
    Private optFixed As New RadioButton
    Private optComma As New RadioButton
    Private optTab As New RadioButton
    Private chkHeader As New CheckBox
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        Text = "File Output"
        ClientSize = New Size(420, 130)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        lblFile.SetBounds(8, 12, 60, 20)
        lblFile.Text = "File:"
        txtFile.SetBounds(72, 10, 300, 20)
        cmdBrowse.SetBounds(378, 9, 34, 22)
        cmdBrowse.Text = "..."
        optFixed.SetBounds(72, 38, 100, 20)
        optFixed.Text = "Fixed Width"
        ' Fixed width is the default; the three buttons share one container, so only one can be
        ' checked at a time.
        optFixed.Checked = True
        optComma.SetBounds(176, 38, 120, 20)
        optComma.Text = "Comma Separated"
        optTab.SetBounds(300, 38, 112, 20)
        optTab.Text = "Tab Separated"
        chkHeader.SetBounds(72, 62, 200, 20)
        chkHeader.Text = "Column Titles on First Line"
        cmdOK.SetBounds(256, 96, 75, 26)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(337, 96, 75, 26)
        cmdCancel.Text = "Cancel"
        Controls.AddRange(New Control() {lblFile, txtFile, cmdBrowse, optFixed, optComma, optTab, chkHeader, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        Using dlgFile As New SaveFileDialog
            ' Seeds the dialog with the current name so browsing starts from it.
            dlgFile.FileName = txtFile.Text
            dlgFile.Filter = "Text Files (*.txt;*.csv)|*.txt;*.csv|All Files (*.*)|*.*"
            If dlgFile.ShowDialog(Me) = DialogResult.OK Then txtFile.Text = dlgFile.FileName
        End Using
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' A blank or all-space name stops here without calling WriteTextFile.
        If Len(Trim(txtFile.Text)) = 0 Then
            MsgBox("Please Enter a File Name!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        ' The format code is "C" for comma, "T" for tab and "" for fixed width, sent along with
        ' the trimmed path, the header flag and the query members.
        If WriteTextFile(intDBType, objSWCommonDB, objRefCommonDB, TableNumber, colSelect, colWhere, objQBFields, Trim(txtFile.Text), chkHeader.Checked, IIf(optComma.Checked, "C", IIf(optTab.Checked, "T", "")), WhereClause, UseWhereForJoins) Then
            Close()
        Else
            ' On False the form stays open, so the user can change the name or format and try
            ' again.
            MsgBox("No File Written!", MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
