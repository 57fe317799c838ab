Imports System.Globalization
Imports CommonDBLayer
Imports CyleNix
Imports IxvaRio

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"

    'Event to occur just before record is deleted

    'Table Name of Control for Interrogation

    'Record SysRowID

    'Record SysRowID DataType

#End Region

    ''' <summary>
    ''' Rewrites the old value to the new value in every table column bound to this control's field.
    ''' For each bound column that has no RefUDFCombo entries, it builds an UPDATE that changes old
    ''' to new, limited by that table's default where clause and by any extra column conditions, and
    ''' runs it against objSWCommonDB. The result is True unless a numeric type gets a non-numeric
    ''' value.
    ''' </summary>
    Private Function ReplaceMergeDoIt(ByVal v_intFieldCol_ID As Integer, ByVal v_strFieldType As String, ByVal v_varOldValue As Object, ByVal v_varNewValue As Object) As Boolean

        'Purpose : Replace/Merge current Value with selected Value existing in RefLookup Table
        'Date    : 971022 9:00:59p
        'Checked : 971104 8:56:41p

        Dim arsLUFlds As Arrayset
        Dim arsAddCol As Arrayset
        Dim arsCount As Arrayset
        Dim strAddColFC As String
        Dim strSQL As String
        Dim strOptionalClause As String
        Dim blnOK As Boolean


        ' blnOK never changes below. Early exits after a failed metadata query therefore return
        ' True, and only the numeric check returns False.
        blnOK = True
        ' The three-way join pairs RefColumn and RefCombo rows on the same table and column,
        ' keeping only bound columns whose combo source is this control's table and field. Each
        ' result row names a referencing table and column (CName), its encryption setting and that
        ' table's default where clause.
        strSQL = "SELECT RefParent.User_Reference," & _
            " RefParent.TableName," & _
            " RefColumn.CName," & _
            " RefColumn.Description," & _
            " RefColumn.CType," & _
            " RefColumn.EnCrypt," & _
            " RefCombo.Tab_LinkID," & _
            " RefCombo.Col_ID," & _
            " RefParent.DefWhereClause" & _
            " FROM" & _
            " RefParent," & _
            " RefColumn," & _
            " RefCombo" & _
            " WHERE RefParent.Tab_LinkID = RefColumn.Tab_LinkID" & _
            " AND RefColumn.Tab_LinkID = RefCombo.Tab_LinkID" & _
            " AND RefColumn.Col_ID = RefCombo.Col_ID" & _
            " AND RefCombo.Combo_Tab_LinkID = " & CStr(Me.TableNumber) & _
            " AND RefCombo.Combo_Col_ID = " & CStr(v_intFieldCol_ID) & _
            " AND RefCombo.Col2Bind = 'Y'"

        ' Metadata is read through objRefCommonDB, while the updates and deletes run through
        ' objSWCommonDB.
        If Not objRefCommonDB.OpenArraySet(strSQL, arsLUFlds) Then
            Return blnOK
        End If

        If Not arsLUFlds.IsEmptySet Then
            Call arsLUFlds.MoveFirst()
            Do While Not arsLUFlds.EOF

                ' Counts RefUDFCombo entries for the referencing column, and only a count of zero
                ' lets the column be rewritten.
                strSQL = "SELECT Count(*) As CountOfRecs" & _
                    " FROM RefUDFCombo" & _
                    " WHERE Tab_LinkID = " & _
                    arsLUFlds.DefField("Tab_LinkID").Value() & _
                    " AND " & _
                    "Col_ID = " & _
                    arsLUFlds.DefField("Col_ID").Value()

                If Not objRefCommonDB.OpenArraySet(strSQL, arsCount) Then
                    Return blnOK
                End If

                ' A column with any RefUDFCombo entry is skipped entirely, and the loop moves to
                ' the next bound column.
                If arsCount.DefField("CountOfRecs").Value() = 0 Then

                    strOptionalClause = ""

                    ' RefCombo rows with Add_Col_ID above zero list extra columns that must also
                    ' match, and each one becomes an extra condition on the UPDATE.
                    strSQL = "SELECT Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID" & _
                        " FROM" & _
                        " RefCombo" & _
                        " WHERE Tab_LinkID = " & arsLUFlds.DefField("Tab_LinkID").Value() & _
                        " AND" & _
                        " Col_ID = " & arsLUFlds.DefField("Col_ID").Value() & _
                        " AND" & _
                        " Add_Col_ID > 0"
                    If objRefCommonDB.OpenArraySet(strSQL, arsAddCol) Then
                        If Not arsAddCol.IsEmptySet Then
                            Do While Not arsAddCol.EOF
                                ' GetAddColField supplies each condition's text, and blank results
                                ' are dropped. Conditions are chained with a leading " AND ", so
                                ' two links give " AND a AND b", which can be appended straight
                                ' after the WHERE.
                                strAddColFC = GetAddColField(objRefCommonDB, NC(arsLUFlds.DefField("Tab_LinkID").Value), NC(arsAddCol.DefField("Add_Col_ID").Value), NC(arsAddCol.DefField("Combo_Col_ID").Value))
                                If Len(Trim(strAddColFC)) > 0 Then
                                    strOptionalClause = strOptionalClause & " AND " & strAddColFC
                                End If
                                arsAddCol.MoveNext()
                            Loop
                        End If
                    End If

                    ' The field type chooses how both values become literals. "C" is quoted text,
                    ' "D" goes through SQLDate for the database type, and "N", "S" and "A" go
                    ' through SQLNumber.
                    Select Case v_strFieldType
                        Case "C"
                            ' Both values pass through CheckEncrypt with the column's Encrypt
                            ' setting, so the comparison is made against the stored form. ApConv
                            ' is applied to the result before the quotes are added.
                            strSQL = "UPDATE " & arsLUFlds.DefField("TableName").Value() & _
                                " SET " & arsLUFlds.DefField("CNAME").Value() & _
                                " = '" & _
                                ApConv(CommonSearch.CheckEncrypt(arsLUFlds.DefField("Encrypt").Value(), _
                                v_varNewValue, False)) & "' " & _
                                "WHERE " & arsLUFlds.DefField("CNAME").Value() & _
                                " = '" & _
                                ApConv(CommonSearch.CheckEncrypt(arsLUFlds.DefField("Encrypt").Value(), _
                                v_varOldValue, False)) & "'"

                        Case "D"
                            strSQL = "UPDATE " & arsLUFlds.DefField("TableName").Value() & _
                                " SET " & arsLUFlds.DefField("CNAME").Value() & _
                                " = " & SQLDate(pintDBType, v_varNewValue, Nothing) & _
                                " " & _
                                "WHERE " & arsLUFlds.DefField("CNAME").Value() & _
                                " = " & SQLDate(pintDBType, v_varOldValue, Nothing)

                        Case "N", "S", "A"
                            ' Both values must be numeric before CDec formatting. Otherwise the
                            ' method returns False at once, and columns already updated in earlier
                            ' passes stay updated.
                            If Not IsNumeric(v_varNewValue) OrElse Not IsNumeric(v_varOldValue) Then
                                Return False
                            End If
                            strSQL = "UPDATE " & arsLUFlds.DefField("TableName").Value() & _
                                " SET " & arsLUFlds.DefField("CNAME").Value() & _
                                " = " & SQLNumber(v_varNewValue) & _
                                " " & _
                                "WHERE " & arsLUFlds.DefField("CNAME").Value() & _
                                " = " & SQLNumber(v_varOldValue)

                    End Select

                    ' The referencing table's default where clause is joined with AND, so only
                    ' rows that filter selects are changed.
                    If Len(Trim(arsLUFlds.DefField("DefWhereClause").Value())) > 0 Then
                        strSQL = (strSQL & " AND ") & arsLUFlds.DefField("DefWhereClause").Value()
                    End If

                    If Len(strOptionalClause) > 0 Then
                        strSQL = strSQL & strOptionalClause
                    End If

                    ' If the UPDATE fails, rows holding the old value are deleted instead. That
                    ' DELETE always quotes the old value as text, as for type "C", and carries
                    ' neither the default where clause nor the extra conditions.
                    If Not objSWCommonDB.ExecuteSQL(strSQL) Then
                        strSQL = "DELETE FROM " & arsLUFlds.DefField("TableName").Value() & _
                            " WHERE " & arsLUFlds.DefField("CNAME").Value() & _
                            " = '" & _
                            ApConv(CommonSearch.CheckEncrypt(arsLUFlds.DefField("Encrypt").Value(), _
                            v_varOldValue, False)) & "'"
                        objSWCommonDB.ExecuteSQL((strSQL))
                    End If

                End If
                ' Moves to the next bound column, which also happens for columns skipped by the
                ' RefUDFCombo count.
                arsLUFlds.MoveNext()

            Loop

        End If

        Return (blnOK)

    End Function

    ''' <summary>
    ''' Formats with the invariant culture, so the decimal separator is always a period. For
    ''' example, 12.5 becomes "12.5" even where the user's culture writes "12,5".
    ''' </summary>
    Private Shared Function SQLNumber(ByVal v_varValue As Object) As String
        Return CDec(v_varValue).ToString(CultureInfo.InvariantCulture)
    End Function


    ''' <summary>
    ''' Deletes every selected grid row from strTableName once it passes its checks. Each selected
    ''' row is passed to Scatter and tested with RecordNotInUseAsCombo, then every RefDelete rule
    ''' for this table counts cross-reference rows that still hold the record's value. A nonzero
    ''' count blocks that row. Each delete runs in its own transaction between JustBeforeDelete and
    ''' JustAfterDelete, and the grid is re-filtered once at the end if anything was removed.
    ''' </summary>
    Private Sub DeleteReference()

        'Purpose   : To Delete a All checked Records
        'Date      : 970603 -- 12:38p

        Dim arsCntInRef As Object
        Dim arsTemp As Object

        Dim strSQL As String
        Dim strWhereClause As String

        Dim blnOK As Boolean
        Dim lngDeadIndex As Integer
        Dim lngCtr As Integer
        Dim blnDoSearch As Boolean

        ' Disables the buttons and grid for the whole run. The call near the end restores them,
        ' except on the CommandExit path, which returns first.
        UpdateControls(True)

        blnDoSearch = False

        ' Answering No skips all deletion, and the method only restores the controls and calls
        ' FindFirst.
        If MsgBox("Do you really want to delete all selected record(s)?", _
            vbYesNo, _
            "Delete record(s)?") = vbYes Then

            For lngCtr = 0 To grdReference.Items.Count - 1

                If grdReference.Items(lngCtr).Selected Then


                    ' The checks below read values from the field editors in arrFieldProp rather
                    ' than from the grid row, so Scatter is called with the row first.
                    Call Scatter(grdReference.Items(lngCtr), True)

                    blnOK = RecordNotInUseAsCombo()

                    If Not blnOK Then
                        ' A record that fails RecordNotInUseAsCombo skips the RefDelete checks. At
                        ' the label, blnOK False means it is not deleted.
                        GoTo CheckNotInUse
                    End If

                    ' Each RefDelete rule names a local column (CName) and a cross-reference table
                    ' and column (XRef_TableName, XRef_CName) that must not contain this record's
                    ' value. The rules are ordered by Col_ID.
                    strSQL = "SELECT RefDelete.Tab_LinkID, RefColumn.CName, " & _
                        "RefDelete.XRef_TableName, RefDelete.XRef_CName " & _
                        "FROM RefDelete, RefColumn " & _
                        "WHERE RefDelete.Tab_LinkID = RefColumn.Tab_LinkID AND " & _
                        "RefDelete.Col_ID = RefColumn.Col_ID " & _
                        "AND RefDelete.Tab_LinkID = " & TableNumber & _
                        " ORDER BY RefDelete.Col_ID"

                    ' The result is indexed as (row, column) in select order: column 1 is CName,
                    ' column 2 is the cross-reference table and column 3 is its column.
                    If Not objRefCommonDB.OpenSQL(strSQL, arsTemp, Nothing, False) Then
                        Call MsgBox("Table RefDelete is inaccessable! Unable to Delete!", _
                            vbExclamation, "Deletion Error")
                        ' A failed rule query skips only this record, and the loop continues with
                        ' the next selected row.
                        GoTo NextRecord
                    End If

                    If Not IsNothing(arsTemp) Then

                        Dim lngRecCount As Integer
                        Dim intFieldCount As Integer
                        lngRecCount = UBound(arsTemp, 1)

                        For lngDeadIndex = 0 To lngRecCount
                            strWhereClause = ""


                            For intFieldCount = 0 To UBound(arrFieldProp, 1)
                                ' Only fields marked "N" in PublicField whose name equals the
                                ' upper-cased CName supply a value. If several match, the last one
                                ' wins.
                                If arrFieldProp(intFieldCount, ctlPropertyEnum.PublicField) = "N" And arrFieldProp(intFieldCount, 0) = UCase(arsTemp(lngDeadIndex, 1)) Then

                                    ' Memo and plain text editors give quoted, ApConv-treated
                                    ' text. Lookups go through SQLFieldType using Value(False).
                                    ' Dates go through SQLDate. Plain numeric boxes give their
                                    ' Value unchanged. Check boxes go through SQLFieldType with
                                    ' the field's integrity enforcement setting.
                                    Select Case arrFieldProp(intFieldCount, ctlPropertyEnum.FieldType)

                                        Case "M"

                                            strWhereClause = "'" & ApConv(Trim(CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), ctlMemo).Text)) & "'"

                                        Case "C"

                                            If arrFieldProp(intFieldCount, ctlPropertyEnum.ControlType) = "N" Then
                                                strWhereClause = "'" & ApConv(Trim(CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), clsTextBox).Text)) & "'"
                                            Else
                                                With CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), ctlLookup)
                                                    strWhereClause = SQLFieldType(CObj(.Value(False)), arrFieldProp(intFieldCount, ctlPropertyEnum.FieldType), arrFieldProp(intFieldCount, ctlPropertyEnum.EncryptType), arrFieldProp(intFieldCount, ctlPropertyEnum.IntegrityType), intDBType, Nothing, "N", "")
                                                End With

                                            End If


                                        Case "D"
                                            strWhereClause = SQLDate(intDBType, CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), ctlDateBox).Value, Nothing)

                                        Case "N", "S", "A"

                                            If arrFieldProp(intFieldCount, ctlPropertyEnum.ControlType) = "N" Then
                                                strWhereClause = CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), ctlDoubleBox).Value
                                            Else
                                                With CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), ctlLookup)
                                                    strWhereClause = SQLFieldType(CObj(.Value(False)), arrFieldProp(intFieldCount, ctlPropertyEnum.FieldType), arrFieldProp(intFieldCount, ctlPropertyEnum.EncryptType), arrFieldProp(intFieldCount, ctlPropertyEnum.IntegrityType), intDBType, Nothing, "N", "")
                                                End With

                                            End If


                                        Case "B"
                                            strWhereClause = SQLFieldType(CType(arrFieldProp(intFieldCount, ctlPropertyEnum.FieldControlName_and_Object), CheckBox).Checked, arrFieldProp(intFieldCount, ctlPropertyEnum.FieldType), arrFieldProp(intFieldCount, ctlPropertyEnum.EncryptType), arrFieldProp(intFieldCount, ctlPropertyEnum.IntegrityType), intDBType, Nothing, arrFieldProp(intFieldCount, ctlPropertyEnum.IntegrityEnforcement), "")

                                    End Select

                                End If
                            Next intFieldCount

                            ' An empty clause means no field matched the rule's column, so that
                            ' rule is skipped rather than blocking the delete.
                            If strWhereClause <> "" Then

                                ' For a rule naming table T, column C and a record value of 42,
                                ' this builds SELECT Count(*) FROM T WHERE C = 42.
                                strSQL = "SELECT Count(*) FROM " & _
                                    arsTemp(lngDeadIndex, 2) & " " & _
                                    "WHERE " & arsTemp(lngDeadIndex, 3) & _
                                    " = " & strWhereClause

                                ' If the count cannot be read, the record is treated as blocked,
                                ' and the jump to the label skips its delete.
                                If Not objSWCommonDB.OpenSQL(strSQL, arsCntInRef, Nothing, False) Then
                                    Call MsgBox("Unable to Validate Deletion!", vbExclamation, "Deletion Error")
                                    blnOK = False
                                    GoTo CheckNotInUse
                                End If

                                ' The first rule that finds matching rows stops checking the
                                ' remaining rules for this record.
                                If arsCntInRef(0, 0) > 0 Then

                                    'Ok, no go.
                                    Call MsgBox("Unable to Delete!  Field Data still exists for this field!", vbExclamation, "Deletion Error")
                                    blnOK = False
                                    Exit For

                                End If

                            End If

                        Next lngDeadIndex
                    End If

' This point is reached both by falling through and by the jumps above, and blnOK alone decides
' whether the delete runs.
CheckNotInUse:
                    If blnOK Then

                        'Go ahead and delete the record

                        Call objSWCommonDB.BeginTrans()

                        ' The transaction is already open when handlers run. blnOK is tested again
                        ' afterwards, so the delete goes ahead only if it is still True. The row's
                        ' Tag supplies the SysRowID value.
                        RaiseEvent JustBeforeDelete(TableNumber, strSysRowID, CStr(grdReference.Items(lngCtr).Tag), blnOK, 0)

                        If blnOK Then
                            ' The key column comes from ConvertSysRowID, and the Tag value is
                            ' formatted by SQLSysRowIDType according to strSysRowIDType.
                            strSQL = "DELETE FROM " & strTableName & _
                                     " WHERE " & _
                                     ConvertSysRowID(strTableName, strSysRowID) & " = " & _
                                      SQLSysRowIDType(intDBType, grdReference.Items(lngCtr).Tag, strSysRowIDType, "")


                            If Not objSWCommonDB.ExecuteSQL(strSQL) Then
                                Call MsgBox("Table " & strTableName & " is inaccessable! Unable to Delete!", vbExclamation, "Deletion Error")
                                ' After the rollback, the jump skips the CommitTrans further down,
                                ' so a failed delete is never committed.
                                Call objSWCommonDB.RollBack()
                                GoTo NextRecord
                            Else
                                ' The running total and status bar drop by one for each row
                                ' removed. blnDoSearch makes the grid re-filter once after the
                                ' loop rather than once per row.
                                m_lngTotalRecords = m_lngTotalRecords - 1

                                SetStatusBar(m_lngTotalRecords, -1, -1, -1, 0)
                                RaiseEvent JustAfterDelete(TableNumber, strSysRowID, CStr(grdReference.Items(lngCtr).Tag), blnOK, 0)
                                blnDoSearch = True
                            End If
                        Else
                            ' When JustBeforeDelete leaves blnOK False, the open transaction is
                            ' still committed so that it is closed before the next row.
                            Call objSWCommonDB.CommitTrans
                            GoTo NextRecord

                        End If
                        Call objSWCommonDB.CommitTrans()
                    End If
                End If

NextRecord:

            Next lngCtr

            ' When FilterReference returns False, frmDeleteQuestion lets the user add a new record
            ' or leave. Leaving raises CommandExit and returns before the controls are re-enabled.
            If blnDoSearch Then

                If FilterReference(True, "", False, False) = False Then


                    Dim frmTemp As New frmDeleteQuestion

                    Call frmTemp.ShowDialog(Me)

                    If frmTemp.AddRecord Then
                        Call AddReference(False)
                    Else
                        RaiseEvent CommandExit()
                        Exit Sub
                    End If

                End If
                ' Resets the current row to 0 before FindFirst repositions the control.
                m_intCurrRow = 0

            End If

        End If

        Call UpdateControls(False)

        ' Every path that reaches the end repositions to the first record, including when the user
        ' declined the delete.
        Call FindFirst(False)

    End Sub

End Class
