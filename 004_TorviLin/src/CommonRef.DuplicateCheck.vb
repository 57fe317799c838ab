Option Strict Off
Option Explicit On

Imports CyleNix
Imports ValvoTo
Imports IxvaRio
Imports ZenveTec
Imports CommonDBLayer

Partial Public Module CommonRef

    '- Check for Duplication.
    Public Function CheckDuplicate(ByRef objSWCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal intDBType As Integer, _
                            ByRef arrFieldProp As Object, ByVal strTableName As String) As Boolean
        '- Intializing Variables.
        '****************************
        Dim rsData As Object
        ' Upper bound of the first dimension of arrFieldProp; the loop visits each field row from
        ' 0 up to and including this index.
        Dim lngFields As Integer
        Dim intFieldCount As Integer
        ' Controls are taken from column 44 of a field row, and which type it is read as depends
        ' on the type code in column 1 and the flag in column 9.
        Dim chkValue As System.Windows.Forms.CheckBox
        Dim dtpValue As ctlDateBox
        Dim dblValue As ctlDoubleBox
        Dim lkpValue As ctlLookup
        Dim txtMemo As ctlMemo
        Dim txtValue As clsTextBox
        Dim strSQL As String
        Dim strDisplay As String
        '****************************

        rsData = Nothing
        ' Starts as True, so only a failed query or a reported duplicate returns False.
        CheckDuplicate = True
        strDisplay = ""

        ' Each qualifying field appends "name = value AND " with the column name from column 0;
        ' the trailing " AND " is removed after the loop.
        strSQL = "SELECT * FROM " & strTableName & " WHERE "

        lngFields = UBound(arrFieldProp)

        '****************************

        For intFieldCount = 0 To lngFields

            ' Only rows whose column 4 is "A" are part of the duplicate test; all other rows add
            ' nothing.
            If arrFieldProp(intFieldCount, 4) = "A" Then
                Select Case arrFieldProp(intFieldCount, 1)
                    Case "M"

                        txtMemo = arrFieldProp(intFieldCount, 44)

                        ' A blank memo is left out of the filter unless column 20 is "Y", which
                        ' forces even a blank value in.
                        If Trim(txtMemo.Text) <> "" Or arrFieldProp(intFieldCount, 20) = "Y" Then

                            ' SQLFieldType formats the value using the type code, columns 12 and
                            ' 26 and the database type; "N" fills the slot that check boxes fill
                            ' from column 28.
                            strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(txtMemo.Text, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                            ' When column 18 is "Y", the column-8 label is added to the message
                            ' list, followed by ", ".
                            If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                        End If


                    Case "C"

                        ' Column 9 "N" reads the value from a text box; any other value reads it
                        ' from a lookup control.
                        If arrFieldProp(intFieldCount, 9) = "N" Then

                            txtValue = arrFieldProp(intFieldCount, 44)

                            ' A text equal to column 19 is skipped even when column 20 is "Y".
                            If (Trim(txtValue.Text) <> "" Or arrFieldProp(intFieldCount, 20) = "Y") And txtValue.Text <> arrFieldProp(intFieldCount, 19) Then

                                strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(txtValue.Text, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                                If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                    strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                            End If

                        Else

                            lkpValue = arrFieldProp(intFieldCount, 44)

                            If lkpValue.Value <> "" Or arrFieldProp(intFieldCount, 20) = "Y" Then

                                strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(lkpValue.Value, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                                If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                    strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                            End If

                        End If

                    Case "D"

                        '- Specifically For Date.
                        dtpValue = arrFieldProp(intFieldCount, 44)

                        ' Dates have no column-20 override, so an empty date never enters the
                        ' filter.
                        If Not IsEmptyDate(dtpValue.Value) Then

                            strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(dtpValue.Value, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                            If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                        End If

                    Case "N", "S", "A"

                        '- By Lookup also.
                        If arrFieldProp(intFieldCount, 9) = "N" Then

                            dblValue = arrFieldProp(intFieldCount, 44)

                            ' Type "A" ends the check at once with True, so no query runs and any
                            ' conditions already built are dropped.
                            If arrFieldProp(intFieldCount, 1) <> "A" Then

                                ' A value of zero or less is skipped unless column 20 is "Y"; for
                                ' example, 0 with column 20 "N" adds nothing, while 5 adds "name =
                                ' 5 AND ", as formatted by SQLFieldType.
                                If dblValue.Value > 0 Or arrFieldProp(intFieldCount, 20) = "Y" Then

                                    strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(dblValue.Value, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                                    If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                        strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                                End If

                            Else

                                '- If Auto Increment Field.

                                Return True
                            End If

                        Else

                            lkpValue = arrFieldProp(intFieldCount, 44)

                            ' A lookup value of zero or less is skipped in the same way, unless
                            ' column 20 forces it in.
                            If lkpValue.Value > 0 Or arrFieldProp(intFieldCount, 20) = "Y" Then

                                strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(lkpValue.Value, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, "N", "") & " AND "

                                If arrFieldProp(intFieldCount, 18) = "Y" Then _
                                    strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                            End If

                        End If


                    Case "B"

                        chkValue = arrFieldProp(intFieldCount, 44)

                        ' Check boxes are always added, whether checked or not, and pass column 28
                        ' to SQLFieldType instead of "N".
                        strSQL = strSQL & arrFieldProp(intFieldCount, 0) & " = " & SQLFieldType(chkValue.Checked, arrFieldProp(intFieldCount, 1), arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26), intDBType, Nothing, arrFieldProp(intFieldCount, 28), "") & " AND "

                        If arrFieldProp(intFieldCount, 18) = "Y" Then _
                           strDisplay = strDisplay & arrFieldProp(intFieldCount, 8) & ", "

                End Select


            End If

        Next

        ' Removes the last five characters, which are the " AND " left by the final condition.
        strSQL = Left(strSQL, Len(strSQL) - 5)

        ' A failed query also returns False, so the result alone does not tell a database error
        ' apart from a duplicate.
        If Not objSWCommonDB.OpenSQL(strSQL, rsData, Nothing, False) Then

            CheckDuplicate = False

            Exit Function

        Else

            '- This Part To Decide If We Have A Dulicate.
            '****************************
            If Not IsNothing(rsData) And Len(strDisplay) > 0 Then

                ' Reached only when the recordset is set and at least one field has column 18 "Y";
                ' with no labelled field, no message is shown and True is returned. This line
                ' drops the trailing ", " from the label list.
                strDisplay = Left(strDisplay, Len(strDisplay) - 2)

                ' Chr(13) puts the list of labels on a second line of the warning.
                MsgBox("Unable to Save!!" & Chr(13) _
                        & "Duplicate Value For " _
                        & strDisplay & "!!", vbExclamation, "Validation Error")

                ' False tells the caller that the record must not be saved.
                CheckDuplicate = False

                Exit Function

            End If
            '****************************

        End If


    End Function


End Module
