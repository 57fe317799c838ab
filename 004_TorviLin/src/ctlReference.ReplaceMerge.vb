Imports CommonDBLayer
Imports CyleNix
Imports IxvaRio
Imports ValvoTo
Imports ZenveTec
Imports System.Globalization

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Asks the user for a new value for the first field with entry 4 "A" and entry 18 "Y". Type 1
    ''' then rewrites that value in every matching row of the table, and any other type deletes the
    ''' selected row. Both run inside one transaction, and v_intType also picks which event is
    ''' raised first.
    ''' </summary>
    Private Sub ReplaceMerge(ByVal v_intType As Integer)
        Dim strOrigValue As Object
        Dim frmReplaceThing As frmReplaceMerge
        Dim lngDecDigits As Integer
        Dim lngIntDigits As Integer
        Dim lngFmtDecDigits As Integer
        Dim lngFmtIntDigits As Integer
        Dim intCaseStyle As Integer
        Dim lngMaxLength As Integer
        Dim strTemp As String

        Dim objCurrent As ListViewItem
        Dim blnDoIt As Boolean
        Dim blnValid As Boolean
        Dim strNewNumber As String
        Dim strOrigNumber As String
        Dim i As Integer
        Dim lngCount As Integer

        Dim ctlText As clsTextBox
        Dim datTempDate As ctlDateBox
        Dim dbTempDoubles As ctlDoubleBox
        Dim lkpLookup As ctlLookup

        strOrigValue = ""
        strTemp = ""
        objCurrent = Nothing
        ' Nothing happens without a selected row. objCurrent receives the selected item, whose Tag
        ' is the row id passed to the events and used by the DELETE.
        If Me.IsSelected(Me.grdReference, objCurrent, False) Then
            ' UBound gives the last row index of arrFieldProp, so lngCount is an inclusive bound.
            lngCount = UBound(arrFieldProp)

            ' The scan stops at the first qualifying field of type C, D, N, S or A. Other types
            ' fall through the Select, and scanning goes on.
            For i = 0 To lngCount
                lngDecDigits = 1
                lngIntDigits = 0
                If arrFieldProp(i, 4) = "A" And arrFieldProp(i, 18) = "Y" Then
                    Select Case arrFieldProp(i, 1)
                        Case "C"
                            ' When entry 9 is "Y", entry 44 holds a lookup and the value comes
                            ' from its Value. Case style and maximum length then keep their zero
                            ' values.
                            If arrFieldProp(i, 9) <> "Y" Then
                                ctlText = arrFieldProp(i, 44)
                                strOrigValue = ctlText.Text
                                intCaseStyle = ctlText.CaseStyle
                                lngMaxLength = ctlText.MaxLength
                            Else
                                lkpLookup = arrFieldProp(i, 44)
                                strOrigValue = lkpLookup.Value
                            End If
                            Exit For
                        Case "D"
                            datTempDate = arrFieldProp(i, 44)
                            strOrigValue = datTempDate.Value
                            Exit For
                        Case "N", "S", "A"

                            If arrFieldProp(i, 9) <> "Y" Then
                                dbTempDoubles = arrFieldProp(i, 44)
                                strOrigValue = dbTempDoubles.Value
                                lngFmtDecDigits = dbTempDoubles.DecimalPlaces
                            Else
                                lkpLookup = arrFieldProp(i, 44)
                                strOrigValue = lkpLookup.Value
                            End If
                            Exit For
                    End Select

                End If

            Next i
            ' When no field matched, the loop ends with i = lngCount + 1, and this test tells that
            ' case apart. For example, with fields 0 to 4 and no match, i is 5 and no dialog is
            ' shown.
            If i <= lngCount Then
                frmReplaceThing = New frmReplaceMerge
                With frmReplaceThing
                    .objSWCommonDB = objSWCommonDB
                    .ReplaceMerge = v_intType
                    .FieldType = arrFieldProp(i, 1)
                    .Encrypt = arrFieldProp(i, 12)
                    .OrigValue = strOrigValue
                    .FmtDecDigits = lngFmtDecDigits
                    .FmtIntDigits = lngFmtIntDigits
                    .CaseStyle = intCaseStyle
                    .MaxLength = lngMaxLength
                    .TableName = Me.strTableName
                    .FieldName = arrFieldProp(i, 0)
                    .DefWhereClause = Me.strDefWhereClause
                    .DBType = Me.pintDBType
                    .HelpFile = Me.strHelpFile
                    .MergeContextID = Me.m_lngMergeContextID
                    ' ShowDialog blocks until the form closes, so DoIt and NewValue are read only
                    ' after the user has finished.
                    .ShowDialog(Me)
                    If .DoIt Then
                        UpdateControls(True)
                        blnDoIt = True
                        ' blnDoIt is set True before the events are raised and tested after them.
                        If v_intType = 1 Then RaiseEvent JustBeforeReplace(Me.TableNumber, Me.strSysRowID, objCurrent.Tag, strOrigValue, .NewValue, blnDoIt)

                        If v_intType = 2 Then RaiseEvent JustBeforeMerge(Me.TableNumber, Me.strSysRowID, objCurrent.Tag, strOrigValue, .NewValue, blnDoIt)
                        If blnDoIt Then

                            ' ReplaceMergeDoIt runs inside the transaction. A False result rolls
                            ' it back without building or running any statement.
                            objSWCommonDB.BeginTrans()
                            If Me.ReplaceMergeDoIt(arrFieldProp(i, 10), arrFieldProp(i, 1), strOrigValue, .NewValue) Then
                                ' blnValid is set True here, and only the numeric branch below can
                                ' clear it. The DELETE path keeps it True.
                                blnValid = True
                                If v_intType = 1 Then

                                    Select Case arrFieldProp(i, 1)
                                        Case "C"
                                            strTemp = "UPDATE " & Me.strTableName & " SET "
                                            ' The old and new values go through the same
                                            ' CheckEncrypt call with entry 12, so both sides of
                                            ' the statement are in the same form.
                                            strTemp = strTemp & arrFieldProp(i, 0) & " = '" & ApConv(CommonSearch.CheckEncrypt(arrFieldProp(i, 12), .NewValue, False)) & "' "
                                            strTemp = strTemp & "WHERE " & arrFieldProp(i, 0) & " = '" & ApConv(CommonSearch.CheckEncrypt(arrFieldProp(i, 12), strOrigValue, False)) & "'"
                                            ' In form-only mode, WhereClause is pointed at the new
                                            ' value before the refilter that follows the commit.
                                            If Me.FormOnly Then
                                                Me.WhereClause = arrFieldProp(i, 0) & " = '" & ApConv(CommonSearch.CheckEncrypt(arrFieldProp(i, 12), .NewValue, False)) & "'"

                                            End If
                                        Case "D"
                                            strTemp = "UPDATE " & Me.strTableName & " SET "
                                            ' SQLDate formats both dates as literals for
                                            ' pintDBType.
                                            strTemp = strTemp & arrFieldProp(i, 0) & " = " & SQLDate(Me.pintDBType, .NewValue, Nothing) & " "
                                            strTemp = strTemp & "WHERE " & arrFieldProp(i, 0) & " = " & SQLDate(Me.pintDBType, strOrigValue, Nothing)
                                            If Me.FormOnly Then
                                                Me.WhereClause = arrFieldProp(i, 0) & " = " & SQLDate(Me.pintDBType, .NewValue, Nothing)

                                            End If
                                        Case "N", "S", "A"
                                            strNewNumber = Nothing
                                            strOrigNumber = Nothing
                                            ' Both values must convert. For example, an original
                                            ' value of "abc" clears blnValid, and the transaction
                                            ' is then rolled back with no statement run.
                                            If TryFormatNumber(.NewValue, strNewNumber) AndAlso TryFormatNumber(strOrigValue, strOrigNumber) Then
                                                strTemp = "UPDATE " & Me.strTableName & " SET "
                                                strTemp = strTemp & arrFieldProp(i, 0) & " = " & strNewNumber & " "
                                                strTemp = strTemp & "WHERE " & arrFieldProp(i, 0) & " = " & strOrigNumber
                                                If Me.FormOnly Then
                                                    Me.WhereClause = arrFieldProp(i, 0) & " = " & strNewNumber
                                                End If
                                            Else
                                                blnValid = False
                                            End If

                                    End Select

                                Else
                                    ' Any type other than 1 removes only the selected row, found
                                    ' through its Tag and the system row id column.
                                    strTemp = "DELETE FROM " & Me.strTableName & " WHERE " & ConvertSysRowID(Me.strTableName, Me.strSysRowID) & " = " & SQLSysRowIDType(intDBType, objCurrent.Tag, Me.strSysRowIDType, "")
                                End If
                                ' The default where clause is ANDed onto the UPDATE or DELETE, so
                                ' rows outside it are left unchanged.
                                If Len(Trim(Me.strDefWhereClause)) > 0 Then
                                    strTemp = strTemp & " AND " & Me.strDefWhereClause
                                End If
                                ' AndAlso skips ExecuteSQL when the number check failed, and the
                                ' Else branch rolls back.
                                If blnValid AndAlso objSWCommonDB.ExecuteSQL(strTemp) Then
                                    objSWCommonDB.CommitTrans()
                                    ' After the commit the list is refiltered. When
                                    ' FilterReference returns False, AddReference is called, and
                                    ' the current row index is reset to 0.
                                    If Me.FilterReference(True, "", False, False) = False Then
                                        Call AddReference(False)
                                    End If
                                    m_intCurrRow = 0

                                Else
                                    objSWCommonDB.RollBack()
                                End If
                            Else
                                objSWCommonDB.RollBack()
                            End If
                        End If
                        ' This pairs with the UpdateControls(True) above on commit, on rollback
                        ' and when blnDoIt is cleared.
                        Call UpdateControls(False)
                    End If
                End With
                ' The dialog is disposed whether or not DoIt was set.
                frmReplaceThing.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Converts a value to Decimal and writes it with the invariant culture, so the decimal
    ''' separator in the SQL is always ".". For example, "12,5" accepted under a comma-decimal
    ''' culture becomes 12.5.
    ''' </summary>
    Private Function TryFormatNumber(ByVal v_objValue As Object, ByRef r_strNumber As String) As Boolean
        Dim decValue As Decimal
        ' Nothing, DBNull and non-numeric values are refused before any conversion is tried.
        If v_objValue Is Nothing OrElse IsDBNull(v_objValue) OrElse Not IsNumeric(v_objValue) Then Return False
        ' A value can pass IsNumeric and still fail here. For example, "1E30" is beyond Decimal's
        ' range and raises OverflowException.
        Try
            decValue = CDec(v_objValue)
        Catch ex As OverflowException
            Return False
        Catch ex As InvalidCastException
            Return False
        End Try
        ' r_strNumber is assigned only on success, and the callers use it only when True is
        ' returned.
        r_strNumber = decValue.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function

End Class
