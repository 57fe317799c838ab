Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Linq

Imports CyleNix
Imports ZenveTec
Imports CommonDBLayer
Imports IxvaRio
Imports ValvoTo

Partial Public Class clsReference

    ''' <summary>
    ''' Builds one INSERT (when strActivity is "ADD") or one UPDATE for the current record from the
    ''' controls referenced in arrFieldProp, runs it inside a transaction on objSWCommonDB, and
    ''' returns True only if CommonRef.ValidRef accepts the record and the statement executes. Each
    ''' arrFieldProp row describes one field: column 0 is the column name, column 1 the field type,
    ''' column 16 must be "N" for the field to take part, column 20 "Y" marks it required, and
    ''' column 44 holds its control.
    ''' </summary>
    Function SaveReference() As Boolean
        Dim strSet As String = ""
        Dim blnUpdate As Boolean
        Dim rsEntry As CommonDBLayer.Arrayset = Nothing
        Dim blnIdentity As Boolean = False
        Dim intCol As Integer
        Dim intCtlField As Integer
        ' With Option Strict Off these typed variables are filled from the Object values in column
        ' 44 by runtime conversion, so a row whose control is not of the type its field-type code
        ' expects raises an exception at that assignment rather than at compile time.
        Dim ctlRadBox As CheckBox
        Dim ctlDate As CyleNix.ctlDateBox
        Dim ctlDouble As CyleNix.ctlDoubleBox
        Dim ctlTextBox As CyleNix.clsTextBox
        Dim ctlLookup As ctlLookup
        Dim ctlMemo As CyleNix.ctlMemo
        Dim ctlPicBox As PictureBox

        Dim blnSuccess As Boolean
        ' strInsSQL ends up holding the whole statement in both modes; strValuesSQL is used only
        ' by the ADD branch, which keeps the VALUES list apart so it can be appended after the
        ' column list is closed.
        Dim strInsSQL, strValuesSQL As String
        strInsSQL = ""
        strValuesSQL = ""
        blnSuccess = True
        ' blnUpdate is True when adding a record; the unlock after a successful save tests its
        ' negation, so that unlock happens only for saves that are not "ADD".
        blnUpdate = strActivity = "ADD"

        ' Validation comes first; if it fails nothing is built or executed, and the matching Else
        ' at the end sets the result to False.
        If CommonRef.ValidRef(objSWCommonDB, objRefCommonDB, intDBType, arrFieldProp, TableNumber, strTableName, strActivity) Then
            'Initialize optional variables
            ValidCol("", 6)
            'Create the Update or Insert statement
            If strActivity = "ADD" Then
                'Code to Generate the insert statement

                ' Code to create the As Select of the identify column
                strSet = "SELECT " & CommonRef.ConvertSysRowID(strTableName, strSysRowID) & " FROM " & _
                strTableName & " WHERE "

                'Reinitialize insert statement
                strInsSQL = "INSERT INTO " & strTableName & " ("
                ' Both branches walk the arrFieldProp rows in index order, so the column order of
                ' the generated statement follows the row order of the array.
                For intCtlField = 0 To UBound(arrFieldProp)
                    ' Rows whose column 16 holds anything other than "N" contribute nothing to
                    ' either statement.
                    Select Case arrFieldProp(intCtlField, 16)
                        Case "N"
                            Select Case arrFieldProp(intCtlField, 1)
                                Case "M"
                                    ctlMemo = arrFieldProp(intCtlField, 44)
                                    ' Memo text longer than 100000 characters drops the field
                                    ' entirely: neither its column name nor a value is added,
                                    ' which keeps the column list and the VALUES list the same
                                    ' length.
                                    If Len(ctlMemo.Text) <= 100000 Then
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                        'If the field is a required field or not a required field but has data then...
                                        If (arrFieldProp(intCtlField, 20) = "Y") Or _
                                                (Not (Trim(ctlMemo.Text) = "") _
                                                And ctlMemo.Text <> arrFieldProp(intCtlField, 19)) Then
                                            ' A value is written when the field is required, or
                                            ' when its trimmed text is non-blank and differs from
                                            ' the text stored in column 19; for example optional
                                            ' text "   " fails the blank test and falls to the ''
                                            ' or Null branch.
                                            strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlMemo.Text, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                        Else
                                            'Handle dbase special case 
                                            'Dbase may not accept null values for Memo fields
                                            If intDBType = 2 Then
                                                ' For intDBType 2 an empty string literal takes the
                                                ' place of Null, so the column still receives a
                                                ' value in the same position of the VALUES list.
                                                strValuesSQL = strValuesSQL & "'', "
                                            Else
                                                strValuesSQL = strValuesSQL & "Null, "
                                            End If
                                        End If
                                    End If
                                Case "C"
                                    ' Column 9 "Y" switches the character field from a text box to
                                    ' a lookup control, which is read through its Value rather
                                    ' than its Text.
                                    If arrFieldProp(intCtlField, 9) <> "Y" Then
                                        'Bind the field to a textbox for convenience
                                        ctlTextBox = arrFieldProp(intCtlField, 44)
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                        'If the field is a required field or not a required field but has data then...
                                        If (arrFieldProp(intCtlField, 20) = "Y") Or _
                                            (Not (Trim(ctlTextBox.Text) = "") _
                                            And ctlTextBox.Text <> arrFieldProp(intCtlField, 19)) Then
                                            ' Passing ctlTextBox.Mask as the eighth argument lets
                                            ' SQLFieldType take the box's input mask into account;
                                            ' the non-text types leave that argument out.
                                            strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlTextBox.Text, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , , ctlTextBox.Mask) & ", "
                                            ' Fields whose column 4 is "A" also add "name = value
                                            ' AND " to strSet, the SELECT by row ID started above;
                                            ' the trim after the loop removes the final five
                                            ' characters, the last " AND ".
                                            If arrFieldProp(intCtlField, 4) = "A" Then
                                                strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlTextBox.Text, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , , ctlTextBox.Mask) & " AND "
                                            End If
                                            ' When column 31 is "Y" a second column, named in
                                            ' column 32, receives the Soundex code of the same
                                            ' text; this pair is added only when the text itself
                                            ' is written, so an empty optional field adds no
                                            ' Soundex column at all.
                                            If arrFieldProp(intCtlField, 31) = "Y" Then
                                                strInsSQL = strInsSQL & arrFieldProp(intCtlField, 32) & ", "
                                                strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(Utility.Soundex(ctlTextBox.Text), arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , , ctlTextBox.Mask) & ", "
                                            End If

                                        Else
                                            strValuesSQL = strValuesSQL & "Null, "
                                        End If
                                    Else
                                        ' Lookup character fields skip the column 19 comparison:
                                        ' any non-blank Value, or a required field, is written.
                                        ctlLookup = arrFieldProp(intCtlField, 44)
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                        If (Not (Trim(ctlLookup.Value) = "")) Or arrFieldProp(intCtlField, 20) = "Y" Then
                                            strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                            If arrFieldProp(intCtlField, 4) = "A" Then
                                                strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & " AND "
                                            End If
                                        Else
                                            strValuesSQL = strValuesSQL & "Null, "
                                        End If
                                    End If
                                Case "D"
                                    ctlDate = arrFieldProp(intCtlField, 44)
                                    strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                    ' Dates have no required check; an empty date is written as
                                    ' Null whether or not column 20 is "Y".
                                    If Not (IsEmptyDate(ctlDate.Value)) Then
                                        strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlDate.Value, arrFieldProp(intCtlField, 1), _
                                            arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "

                                        If arrFieldProp(intCtlField, 4) = "A" Then
                                            strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlDate.Value, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & " AND "
                                        End If

                                    Else
                                        strValuesSQL = strValuesSQL & "Null, "
                                    End If
                                ' The three numeric types share one path; the control is a double
                                ' box unless column 9 is "Y", in which case it is a lookup.
                                Case "N", "S", "A"
                                    If arrFieldProp(intCtlField, 9) <> "Y" Then
                                        'System numbers cannot possibly be negative or zero
                                        ctlDouble = arrFieldProp(intCtlField, 44)
                                        ' A field whose column 1 is "A" is left out of the column
                                        ' list entirely; its only effect is on blnIdentity, which
                                        ' is set from its column 4, so when several such rows
                                        ' exist the last one decides.
                                        If arrFieldProp(intCtlField, 1) <> "A" Then
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                            'Value is required if other than empty
                                            If (ctlDouble.Value <> 0) _
                                                    Or arrFieldProp(intCtlField, 20) = "Y" Then
                                                strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlDouble.Value, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                                ' Numeric values join strSet under the same column 4
                                                ' rule as text and dates.
                                                If arrFieldProp(intCtlField, 4) = "A" Then
                                                    strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlDouble.Value, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & " AND "
                                                End If
                                            Else
                                                strValuesSQL = strValuesSQL & "Null, "
                                            End If
                                        Else
                                            blnIdentity = arrFieldProp(intCtlField, 4) = "A"
                                        End If
                                    Else
                                        ctlLookup = arrFieldProp(intCtlField, 44)
                                        'required entry for numeric lookup will be if the numeric value is not 0
                                        If arrFieldProp(intCtlField, 1) <> "A" Then
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                            ' For numeric lookups the value passed through NC must
                                            ' be greater than zero to be written on an optional
                                            ' field, so an NC result of 0 or below becomes Null.
                                            If (NC(ctlLookup.Value) > 0) Or (arrFieldProp(intCtlField, 20) = "Y") Then
                                                strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                                If arrFieldProp(intCtlField, 4) = "A" Then
                                                    strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & " AND "
                                                End If
                                            Else
                                                strValuesSQL = strValuesSQL & "Null, "
                                            End If
                                        Else
                                            blnIdentity = arrFieldProp(intCtlField, 4) = "A"
                                        End If

                                    End If
                                Case "B"
                                    ctlRadBox = arrFieldProp(intCtlField, 44)
                                    strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                    ' Boolean fields are never Null: the Checked state is written
                                    ' every time, with column 28 passed as SQLFieldType's seventh
                                    ' argument.
                                    strValuesSQL = strValuesSQL & CommonSearch.SQLFieldType(ctlRadBox.Checked, _
                                        arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), _
                                        arrFieldProp(intCtlField, 26), intDBType, , _
                                        arrFieldProp(intCtlField, 28)) & ", "
                                    If arrFieldProp(intCtlField, 4) = "A" Then
                                        strSet = strSet & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlRadBox.Checked, arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , arrFieldProp(intCtlField, 28)) & " AND "
                                    End If

                                Case "P"
                                    ctlPicBox = arrFieldProp(intCtlField, 44)
                                    'Let's make an exception to this for the special case no picture
                                    If IsNothing(arrFieldProp(intCtlField, 46)) Then
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & ", "
                                        strValuesSQL = strValuesSQL & "Null, "
                                    End If
                            End Select
                    End Select
                Next intCtlField
                ' Removes the trailing ", " left by the last field and closes the column list,
                ' e.g. "INSERT INTO T (A, B, " becomes "INSERT INTO T (A, B) ".
                strInsSQL = Left(strInsSQL, Len(strInsSQL) - 2) & ") "
                ' The same two-character trim on the values, so "1, Null, " becomes "1, Null"
                ' before it is wrapped in VALUES ( ).
                strValuesSQL = Left(strValuesSQL, Len(strValuesSQL) - 2)
                strSet = Left(strSet, Len(strSet) - 5)
                strInsSQL = strInsSQL & "VALUES (" & strValuesSQL & ")"


            Else
            'Code to create the update statement

            strInsSQL = "UPDATE " & strTableName & " SET "
            ' The UPDATE branch follows the same field rules as the insert but writes "name =
            ' value, " pairs straight into strInsSQL; the differences are noted on the cases
            ' below.
            For intCtlField = 0 To UBound(arrFieldProp)
                Select Case arrFieldProp(intCtlField, 16)
                    Case "N"
                        Select Case arrFieldProp(intCtlField, 1)
                            Case "M"
                                'Screen out lengths beyond 100000
                                ctlMemo = arrFieldProp(intCtlField, 44)
                                ' Too-long memo text is left out of the SET list, so that column
                                ' keeps its stored value.
                                If Len(ctlMemo.Text) <= 100000 Then
                                    'If the field is a required field or not a required field but has data then...
                                    If Not (Trim(ctlMemo.Text) = "") _
                                            And ctlMemo.Text <> arrFieldProp(intCtlField, 19) Then
                                        ' Unlike the insert, the required flag is not consulted
                                        ' here: blank text, or text equal to column 19, sets the
                                        ' memo to '' for intDBType 2 and to Null otherwise.
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlMemo.Text, arrFieldProp(intCtlField, 1), _
                                            arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                    Else
                                        If intDBType = 2 Then
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = '', "
                                        Else
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                        End If
                                    End If
                                End If
                            Case "C"
                                If arrFieldProp(intCtlField, 9) <> "Y" Then
                                    'Bind the field to a textbox for convenience
                                    ctlTextBox = arrFieldProp(intCtlField, 44)
                                    ' Same rule as the insert: required, or non-blank and
                                    ' different from column 19; otherwise the column is set to
                                    ' Null and the Soundex column is not touched.
                                    If (Not (Trim(ctlTextBox.Text) = "") _
                                            And ctlTextBox.Text <> arrFieldProp(intCtlField, 19)) _
                                            Or (arrFieldProp(intCtlField, 20) = "Y") Then
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlTextBox.Text, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , , ctlTextBox.Mask) & ", "

                                        ' The Soundex column named in column 32 is refreshed
                                        ' alongside the text whenever the text is written.
                                        If arrFieldProp(intCtlField, 31) = "Y" Then
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 32) & " = " & CommonSearch.SQLFieldType(Utility.Soundex(ctlTextBox.Text), arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType, , , ctlTextBox.Mask) & ", "
                                        End If
                                    Else
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                    End If
                                Else
                                    ctlLookup = arrFieldProp(intCtlField, 44)
                                    'If the field is a required field or not a required field but has data then...
                                    If (Not (Trim(ctlLookup.Value) = "")) Or arrFieldProp(intCtlField, 20) = "Y" Then
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), _
                                            arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                    Else
                                        strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                    End If
                                End If
                            Case "D"
                                'Bind the field to a datebox for convenience
                                ctlDate = arrFieldProp(intCtlField, 44)
                                ' As in the insert, an empty date clears the column to Null
                                ' regardless of column 20.
                                If Not (IsEmptyDate(ctlDate.Value)) Then
                                    strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlDate.Value, arrFieldProp(intCtlField, 1), _
                                        arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                Else
                                    strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                End If
                            Case "N", "S", "A"
                                If arrFieldProp(intCtlField, 9) <> "Y" Then
                                    'Bind the field to a textbox for convenience
                                    ctlDouble = arrFieldProp(intCtlField, 44)
                                    ' Numeric fields of type "A" are not touched by the update
                                    ' and, unlike the insert, do not change blnIdentity.
                                    If arrFieldProp(intCtlField, 1) <> "A" Then
                                        'Value is required if other than empty
                                        If (ctlDouble.Value <> 0) Or arrFieldProp(intCtlField, 20) = "Y" Then
                                            ' Zero on an optional field sets the column to Null; a
                                            ' required field writes the 0.
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlDouble.Value, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                        Else
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                        End If
                                    End If
                                Else
                                    ctlLookup = arrFieldProp(intCtlField, 44)
                                    If arrFieldProp(intCtlField, 1) <> "A" Then
                                        'required entry for numeric lookup will be if the numeric value is not 0
                                        If (NC(ctlLookup.Value) > 0) Or (arrFieldProp(intCtlField, 20) = "Y") Then
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlLookup.Value, arrFieldProp(intCtlField, 1), _
                                                arrFieldProp(intCtlField, 12), arrFieldProp(intCtlField, 26), intDBType) & ", "
                                        Else
                                            strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                        End If
                                    End If
                                End If
                            Case "B"
                                ctlRadBox = arrFieldProp(intCtlField, 44)
                                ' The boolean column is set on every update from the check box
                                ' state.
                                strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = " & CommonSearch.SQLFieldType(ctlRadBox.Checked, _
                                arrFieldProp(intCtlField, 1), arrFieldProp(intCtlField, 12), _
                                arrFieldProp(intCtlField, 26), intDBType, , arrFieldProp(intCtlField, 28)) & ", "
                            Case "P"
                                ctlPicBox = arrFieldProp(intCtlField, 44)
                                'Let's make an exception to this for the special case no picture
                                If IsNothing(arrFieldProp(intCtlField, 46)) Then
                                    ' A picture field is set to Null when column 46 is Nothing;
                                    ' otherwise the stored picture is left as it is.
                                    strInsSQL = strInsSQL & arrFieldProp(intCtlField, 0) & " = Null, "
                                End If
                        End Select
                End Select
            Next intCtlField

            ' Drops the trailing ", " and limits the update to the row whose row-ID column, as
            ' returned by ConvertSysRowID, equals SysRowID formatted by SQLSysRowIDType for
            ' intDBType and strSysRowIDType.
            strInsSQL = Left(strInsSQL, Len(strInsSQL) - 2) & " "
            strInsSQL = strInsSQL & "WHERE " & CommonRef.ConvertSysRowID(strTableName, strSysRowID) & " = " & CommonRef.SQLSysRowIDType(intDBType, SysRowID, strSysRowIDType)
        End If
        'Call the insert or update process

        'Assume valid input starting off here
        objSWCommonDB.BeginTrans()
        ' For edits ValidCol("", 5) runs after the transaction opens and before the statement
        ' executes; adds do not call it.
        If strActivity = "EDIT" Then ValidCol("", 5)
        ' The save is a single statement in a single transaction; if ExecuteSQL reports failure
        ' the message shows VB.Err.Description, the transaction is rolled back and the result
        ' becomes False.
        If Not objSWCommonDB.ExecuteSQL(strInsSQL) Then
            VB.MsgBox("Unable to Execute due to the following reason!" & vbCr & VB.Err.Description, MsgBoxStyle.Critical, "Save Error")
            objSWCommonDB.RollBack()
            blnSuccess = False
        Else
            objSWCommonDB.CommitTrans()
        End If

        ' ValidCol("", 4) runs after either the commit or the rollback, so it follows every save
        ' that passed validation.
        ValidCol("", 4)
        If blnSuccess Then
            ' The row lock is released only after a successful save that was not an "ADD", and
            ' only when bolBusLock is set; a failed save skips the unlock.
            If bolBusLock And Not (blnUpdate) Then RowUnLock(objSWCommonDB, strTableName, SysRowID)
        End If
        Else
            ' This Else belongs to the ValidRef check at the top, not to the success test above
            ' it.
            blnSuccess = False
        End If

        ' False means either validation failed or the statement could not be executed.
        SaveReference = blnSuccess
    End Function

End Class 'clsReference
