' A modal dialog that takes a new value for one field of one table, either to replace an existing
' value or to merge into one. The caller fills the public fields before showing it. Load shows the
' input pair that matches FieldType. The action button queries the table for rows already holding
' the new value and accepts or rejects the entry based on whether any exist. After the user
' confirms, DoIt and NewValue carry the result back to the caller.
Option Explicit On

Imports System.Windows.Forms
Imports CyleNix.ctlTextBox
Imports CommonDBLayer
Imports CommonDBLayer.clsCommonDBLayer

Public Class frmReplaceMerge
    ''' <summary>
    ''' Load resets this to False. It becomes True only after the user confirms, so the caller
    ''' should read NewValue only when it is True.
    ''' </summary>
    Public DoIt As Boolean
    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer
    ''' <summary>
    ''' 1 means replace and 2 means merge. Any other value skips the existence check, and the
    ''' confirmation text then reads "Merge".
    ''' </summary>
    Public ReplaceMerge As Integer
    Public OrigValue As Object
    Public NewValue As Object
    Public FieldType As String
    Public CaseStyle As Integer
    Public FmtIntDigits As Integer
    Public FmtDecDigits As Integer
    Public MaxLength As Integer
    Public Encrypt As String
    Public MergeContextID As Long
    Public HelpFile As String
    Public TableName As String
    Public FieldName As String
    Public DefWhereClause As String
    Public DBType As Integer
    Private Sub cmdCancel_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDoIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDoIt.Click
        Dim rs As Arrayset = Nothing
        Dim bolGo As Boolean
        Dim strMsg As String = ""
        ' The query only fetches rows whose field already equals the new value; whether that set
        ' is empty is what decides the outcome below.
        Dim strSQL As String = "SELECT " & FieldName & " FROM " & TableName & " WHERE " & FieldName & " = "

        Select Case FieldType
            Case "N", "S", "A"
                strSQL = strSQL & dblNewValue.Value
                strMsg = dblOrigValue.Value & " With " & dblNewValue.Value
            Case "C"
                If Len(Trim(txtNewValue.Text)) = 0 Then
                    MsgBox("A Value is Required!", MsgBoxStyle.Exclamation, "Replacement Error")
                    Exit Sub
                End If
                ' When Encrypt is "Y", the text is passed through Utility.xx_crypt before
                ' Utility.ApConv and quoting, so the comparison is made in the same stored form.
                strSQL = strSQL & "'" & Utility.ApConv(CheckEncrypt(Encrypt, txtNewValue.Text)) & "'"
                strMsg = txtOrigValue.Text & " With " & txtNewValue.Text
            Case "D"
                strSQL = strSQL & Utility.SQLDate(DBType, dteNewValue.Value, Nothing)
                strMsg = Format(dteOrigValue.Value, "Short Date") & " With " & Format(dteNewValue.Value, "Short Date")
        End Select

        ' A blank or all-space default clause is skipped, so the lookup covers the whole table.
        If Len(Trim(DefWhereClause)) > 0 Then
            strSQL = strSQL & " AND " & DefWhereClause
        End If

        ' If the query fails to open, the handler returns without a message and the dialog stays
        ' open.
        If Not objSWCommonDB.OpenArraySet(strSQL, rs) Then
            Exit Sub
        End If

        bolGo = True
        ' A replace needs the value to be absent, and a merge needs it to be present. For example,
        ' merging into 42 when no row holds 42 is refused.
        If ReplaceMerge = 1 Then
            If Not (rs.IsEmptySet()) Then
                MsgBox("Replacement Value Exists!  Please Choose Another Value!", MsgBoxStyle.Exclamation, "Replacement Error")
                bolGo = False
            End If
        ElseIf ReplaceMerge = 2 Then
            If rs.IsEmptySet() Then
                MsgBox("Merge Value Does Not Exist!  Please Choose Another Value!", MsgBoxStyle.Exclamation, "Merge Error")
                bolGo = False
            End If
        End If

        If bolGo Then
            ' Answering No leaves DoIt False and the form open, so the user can edit the value and
            ' try again.
            If MsgBox(IIf(ReplaceMerge = 1, "Replace ", "Merge ") & strMsg & "!", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, IIf(ReplaceMerge = 1, "Replace ", "Merge ") & " Confirmation") = MsgBoxResult.No Then Exit Sub
            DoIt = True
            Select Case FieldType
                ' NewValue takes the raw control value, not the encrypted form used in the query.
                Case "N", "S", "A" : NewValue = dblNewValue.Value
                Case "C" : NewValue = txtNewValue.Text
                Case "D" : NewValue = dteNewValue.Value
            End Select
            Me.Close()
        Else
            ' After a rejection, focus returns to the visible input so the value can be corrected.
            Select Case FieldType
                Case "N", "S", "A"
                    dblNewValue.Focus()
                Case "C"
                    txtNewValue.Focus()
                Case "D"
                    dteNewValue.Focus()
            End Select
        End If

    End Sub

    Private Sub frmReplaceMerge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DoIt = False
        ' The designer captions are used as they stand for a replace; only a merge relabels the
        ' title and the button.
        If ReplaceMerge = 2 Then
            Me.Text = "Merge Primary Field"
            cmdDoIt.Text = "Merge"
        End If

        ' Only the pair of controls for the given FieldType is made visible. "N", "S" and "A"
        ' share the numeric pair.
        Select Case FieldType
            Case "N", "S", "A"
                dblOrigValue.Visible = True
                dblOrigValue.Value = OrigValue
                dblNewValue.Visible = True
                dblNewValue.DecimalPlaces = FmtDecDigits
            Case "C"
                txtOrigValue.Visible = True
                txtOrigValue.Text = OrigValue
                txtNewValue.Visible = True
                txtNewValue.CaseStyle = CaseStyle
                txtNewValue.MaxLength = MaxLength
            Case "D"
                dteOrigValue.Visible = True
                dteOrigValue.Value = OrigValue
                dteNewValue.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Returns the value encrypted with Utility.xx_crypt only when the flag is "Y". Any other flag,
    ''' including blank, returns the value unchanged.
    ''' </summary>
    Private Function CheckEncrypt(ByVal strEncrypted As String, ByVal varValue As Object, Optional ByVal bolEncrypted As Boolean = False) As Object
        Select Case strEncrypted
            Case "Y"
                CheckEncrypt = Utility.xx_crypt(varValue)
                bolEncrypted = True
            Case Else
                CheckEncrypt = varValue
                bolEncrypted = False
        End Select
    End Function

End Class
