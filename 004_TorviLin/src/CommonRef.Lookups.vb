' Pushes values typed into reference fields on the current table's screen into the lookup controls
' that depend on them. SetRefLookups reads the RefCombo rows for the table, and for each row finds
' two fields in arrFieldProp: a lookup field whose column 10 equals Col_ID, and a source field
' whose column 10 equals Add_Col_ID. The source control's value is formatted by SQLFieldType and
' stored in the lookup's definition row keyed by the source field's column 0. The lookup is
' redrawn only when that stored value changed.
Imports IxvaRio

Partial Public Module CommonRef

    ''' <summary>
    ''' arrFieldProp is a two-dimensional array indexed as (field, property); column 44 holds the
    ''' field's screen control, and column 9 = "Y" marks that control as a ctlLookup.
    ''' </summary>
    Public Sub SetRefLookups(ByRef objRefCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal intDBType As Integer, ByVal TableNumber As Long, ByVal arrFieldProp As Object)
        '----------------------------------------------------------------------
        '   Description: Sets all combobox entries that have been set on other Tables for this Lookup
        '   Parameters:  objRefCommonDB - Reference to main Common DB object
        '                TableNumber - Current table
        '                arrfieldProp - Properties of fields on the current table
        '----------------------------------------------------------------------
        Dim lngRefCount As Integer
        Dim lngFieldCount As Integer
        Dim objSet As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        ' ref and field hold the key and formatted value from the matched source field; both are
        ' set before the definition update on each RefCombo row.
        Dim ref As String = ""
        Dim field As Object = ""
        Dim blnChange As Boolean
        Dim lngLoop As Integer
        Dim lngMaxLoop As Integer
        Dim lngFieldLoop As Integer
        Dim arrDefinitions As Object
        Dim chkControl As System.Windows.Forms.CheckBox
        Dim dtControl As CyleNix.ctlDateBox
        Dim dbControl As CyleNix.ctlDoubleBox
        Dim lkControl As ctlLookup
        Dim mmControl As CyleNix.ctlMemo
        Dim txControl As CyleNix.clsTextBox
        Dim varNewField As Object

        '   Loop thru each entry in RefCombo with a relevant Add_Col_ID on any Ref
        strSQL = "SELECT RefCombo.Col_ID, RefCombo.Combo_Tab_LinkID, "
        strSQL = strSQL & "RefCombo.Combo_Col_ID, RefCombo.Add_Col_ID "
        ' TableNumber is concatenated straight into the SQL text, and the Add_Col_ID > 0 filter
        ' drops RefCombo rows with no source column.
        strSQL = strSQL & "FROM RefCombo WHERE RefCombo.Tab_LinkID = " & CStr(TableNumber) & " AND RefCombo.Add_Col_ID > 0"
        '   If the combo definitions exist for the current table
        If objRefCommonDB.OpenArraySet(strSQL, objSet) = False Then
            '   Nothing happening
        Else
            ' A failed open and an empty result both leave every lookup untouched.
            If objSet.IsEmptySet Then
                '  Nothing to update
            Else
                objSet.MoveFirst()
                '   Get initial value of field on Reference 
                Do While Not objSet.EOF
                    '   What has the user chosen to do with this field - the field that has been added to the screen
                    lngFieldCount = UBound(arrFieldProp)
                    For lngFieldLoop = 0 To lngFieldCount
                        ' Only lookup fields that already have a control qualify as targets,
                        ' because the control in column 44 is later cast to ctlLookup.
                        If arrFieldProp(lngFieldLoop, 9) = "Y" Then
                            If Not IsNothing(arrFieldProp(lngFieldLoop, 44)) Then
                                If arrFieldProp(lngFieldLoop, 10) = Utility.NC(objSet.DefField("Col_ID").Value) Then
                                    '  Is it in our list of fields - so that we can get formats
                                    For lngRefCount = 0 To lngFieldCount
                                        '   Find the complementary add_col_ID on the other Ref Table
                                        If arrFieldProp(lngRefCount, 10) = objSet.DefField("Add_Col_ID").Value Then
                                            ' ref is taken as soon as column 10 matches, even if
                                            ' the value test below fails and the search goes on to
                                            ' a later field.
                                            ref = arrFieldProp(lngRefCount, 0)
                                            varNewField = arrFieldProp(lngRefCount, 1)
                                            ' Column 1 is the field type code, and it chooses
                                            ' which control class column 44 is cast to.
                                            Select Case varNewField
                                                Case "C"
                                                    If arrFieldProp(lngRefCount, 9) = "Y" Then
                                                        lkControl = arrFieldProp(lngRefCount, 44)
                                                        ' An empty lookup is skipped unless column 20 is
                                                        ' "Y". A skipped entry leaves the loop running, so a
                                                        ' later field with the same column 10 can still
                                                        ' match.
                                                        If lkControl.Value(False) <> "" Or arrFieldProp(lngRefCount, 20) = "Y" Then
                                                            field = lkControl.Value(False)
                                                            field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                            Exit For
                                                        End If
                                                    Else
                                                        ' A "C" field that is not a lookup is read as plain
                                                        ' text, with no emptiness test, so even an empty
                                                        ' string is passed on.
                                                        txControl = arrFieldProp(lngRefCount, 44)
                                                        field = txControl.Text
                                                        field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                        Exit For
                                                    End If
                                                Case "N", "S", "A"
                                                    If arrFieldProp(lngRefCount, 9) = "Y" Then
                                                        lkControl = arrFieldProp(lngRefCount, 44)
                                                        ' For numeric lookups, a value of 0 or less counts
                                                        ' as unset in the same way as an empty string does
                                                        ' for "C".
                                                        If lkControl.Value(False) > 0 Or arrFieldProp(lngRefCount, 20) = "Y" Then
                                                            field = lkControl.Value(False)
                                                            field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                            Exit For
                                                        End If
                                                    Else
                                                        ' A numeric field that is not a lookup is read from
                                                        ' a ctlDoubleBox without any test.
                                                        dbControl = arrFieldProp(lngRefCount, 44)
                                                        field = dbControl.Value
                                                        field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                        Exit For
                                                    End If
                                                Case "D"
                                                    dtControl = arrFieldProp(lngRefCount, 44)
                                                    ' An empty date is skipped, so the lookup keeps
                                                    ' whatever value it held before for this ref.
                                                    If Not Utility.IsEmptyDate(dtControl.Value) Then
                                                        ref = arrFieldProp(lngRefCount, 0)
                                                        field = dtControl.Value
                                                        field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                        Exit For
                                                    End If
                                                Case "B"
                                                    chkControl = arrFieldProp(lngRefCount, 44)
                                                    field = chkControl.Checked
                                                    ' Unlike the other cases, the boolean case passes
                                                    ' column 28 in place of "N" to SQLFieldType.
                                                    field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, arrFieldProp(lngRefCount, 28), "")
                                                    Exit For
                                                Case "M"
                                                    mmControl = arrFieldProp(lngRefCount, 44)
                                                    field = mmControl.Text
                                                    field = SQLFieldType(field, arrFieldProp(lngRefCount, 1), arrFieldProp(lngRefCount, 12), arrFieldProp(lngRefCount, 26), intDBType, True, "N", "")
                                                    Exit For
                                            End Select
                                        End If
                                    Next
                                    ' A completed loop leaves lngRefCount at lngFieldCount + 1,
                                    ' which means no source value was found; for example, with 5
                                    ' fields it ends at 5 against a bound of 4. The field scan
                                    ' then stops, and the definitions are not updated for this
                                    ' RefCombo row.
                                    If lngRefCount > lngFieldCount Then Exit For
                                    ' lngFieldLoop still points at the lookup field matched by
                                    ' Col_ID, so this is the target control rather than the
                                    ' source.
                                    lkControl = arrFieldProp(lngFieldLoop, 44)
                                    blnChange = False
                                    arrDefinitions = lkControl.arrDefinitions
                                    lngMaxLoop = UBound(arrDefinitions)
                                    For lngLoop = 0 To lngMaxLoop
                                        ' Definition rows are matched on column 0 against the
                                        ' source field's column 0, and only the first matching row
                                        ' is updated.
                                        If ref = arrDefinitions(lngLoop, 0) Then
                                            ' A missing stored value, or one different from the
                                            ' new formatted value, counts as a change. Column 7 is
                                            ' written in every case.
                                            If IsNothing(arrDefinitions(lngLoop, 7)) Or arrDefinitions(lngLoop, 7) <> field Then
                                                blnChange = True
                                            End If
                                            arrDefinitions(lngLoop, 7) = field
                                            Exit For
                                        End If
                                    Next
                                    ' Writing the array back through the property and calling
                                    ' Refresh only on a change avoids redrawing lookups whose
                                    ' value is already current.
                                    If blnChange Then
                                        lkControl.arrDefinitions = arrDefinitions
                                        lkControl.Refresh()
                                    End If
                                    ' Each RefCombo row updates at most one lookup field, so the
                                    ' field scan ends after the first match on Col_ID.
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    ' Advancing here, after the field loop, means every exit path above still
                    ' moves on to the next RefCombo row.
                    objSet.MoveNext()
                Loop
                '   End of updating fields with field values from their Ref through multiple refs
            End If
        End If

    End Sub
End Module
