Option Strict Off
Option Explicit On

Imports CommonDBLayer

Partial Public Module CommonRef



#Region "SQL Functions"

#End Region


    ''' <summary>
    ''' Uncrypts the value only when strEncrypted is "Y", turning a DBNull into an empty string
    ''' first; the date formatting then runs when any bolCheckDate value is passed, even False, and
    ''' strFieldType is "D".
    ''' </summary>
    Public Function CheckDecrypt(ByVal strEncrypted As String, ByVal varValue As Object,
        Optional ByVal bolCheckDate As Object = Nothing,
        Optional ByVal strFieldType As String = "") As Object
        Dim varTmp As Object

        If strEncrypted = "Y" Then
            varTmp = xx_uncrypt(IIf(IsDBNull(varValue), "", varValue))
        Else
            varTmp = varValue
        End If
        If Not IsNothing(bolCheckDate) Then
            If strFieldType = "D" Then
                varTmp = Format(varTmp, "Short Date")
            End If
        End If

        CheckDecrypt = varTmp
    End Function

    ''' <summary>
    ''' Returns the arrFieldProp row index for a field, or -1 when no row matches.
    ''' </summary>
    Public Function FindPropRow(
    ByVal strField As String,
    ByVal arrFieldProp As Object,
    Optional ByVal v_lngCol_ID As Long = -1
    ) As Integer

        Dim intRows As Integer
        Dim intCount As Integer

        strField = UCase(strField)
        intRows = UBound(arrFieldProp, 1)

        For intCount = 0 To intRows

            ' A column ID above -1 switches the exact search from the name in slot 0 to the ID in
            ' slot 10.
            If v_lngCol_ID > -1 Then

                If arrFieldProp(intCount, 10) = v_lngCol_ID Then Exit For

            Else

                If arrFieldProp(intCount, 0) = strField Then Exit For

            End If

        Next

        'if field not located exactly, check for embedded code
        If intCount > intRows Then
            ' The fallback always searches by name, even when an ID was given, taking the first
            ' row whose slot 0 text appears inside strField; for example "CLIENT.NAME" matches a
            ' row holding "NAME".
            For intCount = 0 To intRows
                If InStr(strField, arrFieldProp(intCount, 0)) > 0 Then Exit For
            Next
            If intCount > intRows Then intCount = -1
        End If

        FindPropRow = intCount

    End Function

    ''' <summary>
    ''' Returns True when varValue is a known entry for the combo on column lngCol_ID of
    ''' lngParentTable, checking the combo's source table first and the RefUDFCombo code list
    ''' second.
    ''' </summary>
    Public Function ValidComboText(
    ByVal objSWCommonDB As clsCommonDBLayer,
    ByVal objRefCommonDB As clsCommonDBLayer,
    ByVal lngParentTable As Long,
    ByVal lngCol_ID As Long,
    ByVal varValue As Object,
    ByVal strFieldType As String,
    Optional ByRef r_intComboTableNumber As Integer = 0,
    Optional ByRef r_strComboColumnName As String = "",
    Optional ByRef r_blnAddOnFly As Boolean = False
    ) As Boolean

        Dim rsTmp As Object = Nothing
        Dim blnOK As Boolean = True
        Dim aryCheck As Arrayset = Nothing
        Dim strWhere As String = ""
        Dim intRows As Integer
        Dim intCtr As Integer
        Dim varCheck As Object
        Dim strSQL As String

        ' varCheck keeps the value as typed, because varValue may be encrypted or converted below
        ' and the RefUDFCombo code list is matched on the original.
        varCheck = varValue

        strSQL = "SELECT RefParent.Tab_LinkID, RefParent.TableName, RefColumn.CName, RefColumn.Encrypt, " &
                 "RefParent.AddOnFly, RefParent.DefWhereClause, " &
                 "RefCombo.Col2Bind, RefCombo.Combo_Tab_LinkID, " &
                 "RefCombo.Combo_Col_ID, RefCombo.Add_Col_ID " &
                 "FROM RefCombo, RefColumn, RefParent " &
                 "WHERE RefCombo.Combo_Tab_LinkID = RefParent.Tab_LinkID " &
                 "AND RefCombo.Combo_Tab_LinkID = RefColumn.Tab_LinkID " &
                 "AND RefCombo.Combo_Col_ID = RefColumn.Col_ID " &
                 "AND RefCombo.Tab_LinkID = " & lngParentTable & " " &
                 "AND RefCombo.Col_ID = " & lngCol_ID & " " &
                 "ORDER BY RefCombo.Combo_Ref"

        If Not objRefCommonDB.OpenSQL(strSQL, rsTmp) Then
            blnOK = False
        Else
            strSQL = _
            "SELECT Count(*) As CountOfUDF " &
            "FROM RefUDFCombo " &
            "WHERE Tab_LinkID = " & lngParentTable & " " &
            "AND Col_ID = " & lngCol_ID

            ' A failed count query leaves the function at once, returning False.
            If Not objRefCommonDB.OpenArraySet(strSQL, aryCheck) Then Exit Function

            ' The source table is checked only when combo setup rows exist and the RefUDFCombo
            ' list for this column is empty; otherwise the Else branch checks the code list alone.
            If Not IsNothing(rsTmp) And aryCheck("CountOfUDF").Value(-1) = 0 Then

                Dim intOK As Integer = 0
                intRows = UBound(rsTmp)
                For intCtr = 0 To intRows
                    ' The last row whose Col2Bind is "Y" wins, and row 0 is used when none is
                    ' marked; for rows 0 to 2 with "Y" only on row 1, intOK is 1.
                    If CC(rsTmp(intCtr, 6)) = "Y" Then intOK = intCtr
                Next

                'A resize field is required even when returning data from a combo
                r_intComboTableNumber = rsTmp(intOK, 0)
                r_strComboColumnName = rsTmp(intOK, 2)
                r_blnAddOnFly = (CC(rsTmp(intOK, 4)) = "Y")

                If CC(rsTmp(intOK, 3)) = "Y" Then

                    ' The lookup value is encrypted so it compares with the stored encrypted
                    ' column; varValue is ByVal, so the caller's value is unchanged.
                    varValue = xx_crypt(varValue)

                ElseIf strFieldType = "N" Then
                    varValue = NC(varValue)
                End If

                'Any default criteria?
                strSQL = "SELECT Count(*) FROM " & rsTmp(intOK, 1) & " " & _
                    "WHERE " & rsTmp(intOK, 2) & " = ?"
                If Len(Trim(CC(rsTmp(intOK, 5)))) > 0 Then
                    strSQL = strSQL & " AND " & Trim(CC(rsTmp(intOK, 5)))
                End If

                If Len(strWhere) > 0 Then strSQL = strSQL & strWhere

                ' rsTmp is overwritten here with the count result, so the setup rows are no longer
                ' available after this call; the value is passed as the parameter for the "?".
                If Not objSWCommonDB.OpenSQL(strSQL, rsTmp, Nothing, False, New Object() {varValue}) Then
                    blnOK = False

                ElseIf rsTmp(0, 0) <= 0 Then
                    'Cannot find the entry in the main dataset so look in
                    'the NonData table. No point searching for crypted
                    'values here as imports dataset is not crypted
                    strSQL = "SELECT Count(*) FROM RefUDFCombo " & _
                        "WHERE Tab_LinkID = " & lngParentTable & " " & _
                        "AND Col_ID = " & lngCol_ID & " " & _
                        "AND "
                    strSQL = strSQL & "Code = '" & ApConv(varCheck) & "'"

                    If Not objRefCommonDB.OpenSQL(strSQL, rsTmp) Then
                        blnOK = False
                    ElseIf rsTmp(0, 0) <= 0 Then
                        blnOK = False
                    End If
                End If

            Else
                ' In this branch varValue has not been converted, so it still equals the value as
                ' passed in.
                strSQL = "SELECT Count(*) FROM RefUDFCombo " & _
                    "WHERE Tab_LinkID = " & lngParentTable & " " & _
                    "AND Col_ID = " & lngCol_ID & " " & _
                    "AND "
                strSQL = strSQL & "Code = '" & ApConv(varValue) & "'"

                If Not objRefCommonDB.OpenSQL(strSQL, rsTmp) Then
                    blnOK = False
                ElseIf rsTmp(0, 0) <= 0 Then
                    blnOK = False
                End If
            End If
        End If

        ' blnOK is False after any failed query or a zero count in the last table checked.
        ValidComboText = blnOK

    End Function

#Region "Misc"

#End Region

End Module
