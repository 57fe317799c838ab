Imports IxvaRio
Imports System.ComponentModel
Imports System.Drawing.Design
Imports CommonDBLayer
Imports ValvoTo
Imports CyleNix
Imports ZenveTec
Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Checks whether the current record's values are still referenced by other reference tables
    ''' before a deletion is allowed. For each field in arrFieldProp, it reads from objRefCommonDB
    ''' the parent columns that bind to this table's column as a combo. It skips any parent that has
    ''' RefUDFCombo rows. For the rest, it builds a literal from the field's on-screen control and
    ''' counts matching rows in the parent table through objSWCommonDB. If any parent still uses the
    ''' value, its screen and field names are listed in a modal error form and False is returned.
    ''' Otherwise it returns True.
    ''' </summary>
    Private Function RecordNotInUseAsCombo() As Boolean
        'Find out if this reference row is used as a join for another
        Dim rsParents As Arrayset = Nothing
        Dim rsTemp As Arrayset = Nothing
        Dim rsAddCol As Arrayset = Nothing
        Dim MaxF As Integer, intCount As Integer
        Dim chkCB As CheckBox
        Dim ctlDoubleBox As CyleNix.ctlDoubleBox
        Dim ctlDateBox As CyleNix.ctlDateBox
        Dim clsTB As clsTextBox
        Dim clsMemo As ctlMemo
        Dim clsLookup As ctlLookup
        Dim strSQL As String, strParentSQL As String, strWhere As String
        Dim strSelectList As String = ""
        strParentSQL = ""
        Dim strAddWhere As String
        Dim blnOK As Boolean = False
        ' Per field, column 10 gives the combo column ID, column 1 the type code, column 9 the
        ' lookup flag and column 44 the edit control.
        MaxF = UBound(arrFieldProp)
        For intCount = 0 To MaxF
            strSQL = "SELECT RefParent.User_Reference, RefParent.TableName, " _
                    & "RefColumn.CName, RefColumn.Description, RefColumn.CType, " _
                    & "RefCombo.Tab_LinkID, RefCombo.Col_ID, RefParent.DefWhereClause " _
                    & "FROM ((RefParent INNER JOIN RefColumn ON RefParent.Tab_LinkID = RefColumn.Tab_LinkID) " _
                    & "INNER JOIN RefCombo ON RefColumn.Tab_LinkID = RefCombo.Tab_LinkID And RefColumn.Col_ID = RefCombo.Col_ID) " _
                    & "WHERE RefCombo.Combo_Tab_LinkID = " & CStr(TableNumber) & " AND RefCombo.Combo_Col_ID = " _
                    & arrFieldProp(intCount, 10) & " AND " _
                    & "RefColumn.cCombo = 'Y' AND RefCombo.Col2Bind = 'Y'"
            ' Exit Function returns the unset result, False, so a failed query blocks deletion
            ' without showing any message.
            If Not objRefCommonDB.OpenArraySet(strSQL, rsParents) Then
                Exit Function
            End If
            If Not rsParents.IsEmptySet Then
                rsParents.MoveFirst()

                Do While Not rsParents.EOF
                    strSQL = "SELECT Count(*) As CountOfUDF FROM RefUDFCombo WHERE Tab_LinkID = " _
                                    & rsParents.DefField("Tab_LinkID").Value & " AND " _
                                    & "Col_ID = " & rsParents.DefField("Col_ID").Value
                    If Not objRefCommonDB.OpenArraySet(strSQL, rsAddCol) Then
                        Exit Function
                    End If
                    ' rsAddCol is reused here for the UDF count and later for the usage count.
                    ' Only parents with a UDF count of 0 are checked.
                    If rsAddCol.DefField("CountOfUDF").Value = 0 Then
                        strAddWhere = ""
                        ' if parent for record found then go on to the table's additional where clauses
                        strSQL = "SELECT Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID FROM RefCombo WHERE Tab_LinkID = " _
                                    & rsParents.DefField("Tab_LinkID").Value & " AND Col_ID = " _
                                    & rsParents.DefField("Col_ID").Value & " AND " _
                                    & "Add_Col_ID > 0"
                        If objRefCommonDB.OpenArraySet(strSQL, rsTemp) Then
                            If Not rsTemp.IsEmptySet Then

                                Do While Not rsTemp.EOF

                                    ' Each RefCombo row with Add_Col_ID > 0 may give an extra
                                    ' condition. Blank results are dropped, and each kept one is
                                    ' prefixed with " AND " so strAddWhere can be appended
                                    ' directly to the WHERE.
                                    strWhere = GetAddColField(objRefCommonDB,
                                                              Utility.NC(rsParents.DefField("Tab_LinkID").Value),
                                                              Utility.NC(rsTemp.DefField("Add_Col_ID").Value),
                                                              Utility.NC(rsTemp.DefField("Combo_Col_ID").Value))
                                    If Len(Trim(strWhere)) > 0 Then
                                        strAddWhere = strAddWhere & " AND " & strWhere
                                    End If
                                    rsTemp.MoveNext()

                                Loop
                            End If
                        End If

                        'Get value to use as a filter on the original record's table
                        Select Case arrFieldProp(intCount, 1)
                            ' The literal follows the type code. Text and memo values are quoted
                            ' after ApConv, dates go through SQLDate for intDBType, numbers are
                            ' unquoted, and flags come from SQLFieldType. For any other code,
                            ' strSelectList keeps the value from the previous field.
                            Case "M" 'Memo CurrentValue.String
                                clsMemo = arrFieldProp(intCount, 44)
                                strSelectList = "'" & Utility.ApConv(clsMemo.Text) & "'"
                            Case "C"  'Alphabetic CurrentValue.String
                                ' A lookup flag of "Y" means the value is read from the ctlLookup
                                ' rather than the text box.
                                If arrFieldProp(intCount, 9) <> "Y" Then
                                    clsTB = arrFieldProp(intCount, 44)
                                    strSelectList = "'" & Utility.ApConv(clsTB.Text) & "'"
                                Else
                                    clsLookup = arrFieldProp(intCount, 44)
                                    strSelectList = "'" & Utility.ApConv(
                                                clsLookup.Value) & "'"
                                End If
                            Case "D"  'Date / Time
                                ctlDateBox = arrFieldProp(intCount, 44)
                                strSelectList = Utility.SQLDate(intDBType, ctlDateBox.Value)
                            ' An empty numeric value gives an empty literal after "=", so the
                            ' count query text ends with "= ".
                            Case "N", "S", "A"  'Numeric or Auto increment
                                If arrFieldProp(intCount, 9) <> "Y" Then
                                    ctlDoubleBox = arrFieldProp(intCount, 44)
                                    strSelectList = "" & ctlDoubleBox.Value
                                Else
                                    clsLookup = arrFieldProp(intCount, 44)
                                    strSelectList = "" & clsLookup.Value
                                End If
                            Case "B"  'Flag
                                chkCB = arrFieldProp(intCount, 44)
                                strSelectList = CommonSearch.SQLFieldType(chkCB.Checked, arrFieldProp(intCount, 1),
                                                        arrFieldProp(intCount, 12), arrFieldProp(intCount, 26),
                                                        intDBType, , arrFieldProp(intCount, 28))
                        End Select
                        ' Get count of records with this combo value in use in the original table
                        strSQL = "SELECT Count(*) As RecCount FROM " & rsParents.DefField("TableName").Value _
                                    & " WHERE " & rsParents.DefField("CNAME").Value _
                                    & " = " & strSelectList
                        ' The parent's default where clause and the extra conditions narrow the
                        ' count. For example, "WHERE CustCode = 'A1' AND Active = 'Y' AND Region =
                        ' 3".
                        If Len(Trim(rsParents.DefField("DefWhereClause").Value)) > 0 Then
                            strSQL = strSQL & " AND " & rsParents.DefField("DefWhereClause").Value
                        End If
                        If Len(strAddWhere) > 0 Then
                            strSQL = strSQL & strAddWhere
                        End If
                        ' The count runs on the system connection, while the metadata above comes
                        ' from the reference connection.
                        If Not objSWCommonDB.OpenArraySet(strSQL, rsAddCol) Then
                            Exit Function
                        End If
                        If Not rsAddCol.IsEmptySet Then
                            ' Each parent with a count above zero adds one line ending in a line
                            ' feed. A screen can appear once for each matching field.
                            If rsAddCol.DefField("RecCount").Value > 0 Then
                                strParentSQL = strParentSQL & "Screen: " & rsParents.DefField("User_Reference").Value _
                                        & "  Field: " & rsParents.DefField("Description").Value & ControlChars.Lf
                            End If
                        End If
                    End If
                    rsParents.MoveNext()
                Loop
            End If
        Next
        ' Any collected line means the record is in use. The heading is added, and the form is
        ' shown modally with this control as owner, then disposed. blnOK stays False.
        If Len(strParentSQL) > 0 Then
            'Format the list as a single string and show it in the error form
            Dim frmTemp As New frmError()
            strParentSQL = "UNABLE TO DELETE!  RECORD IN USE BY THE FOLLOWING SCREENS!" & vbLf & _
                        vbLf & strParentSQL
            frmTemp.MyIcon = ParentForm.Icon
            frmTemp.Title = "Deletion Errors"
            frmTemp.Errors = strParentSQL
            frmTemp.ShowDialog(Me)
            frmTemp.Dispose()
        Else
            ' True only when every field's parents were checked without a failed query and none
            ' reported a use.
            blnOK = True
        End If
        Return blnOK
    End Function
End Class
