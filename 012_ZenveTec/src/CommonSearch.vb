Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports ValvoTo.CommonFn
Imports ValvoTo.CommonEN

Public Module CommonSearch

    Public Function GetWhereFromQuickSearch(intDBType As Integer, ByRef arrSearch As Object, v_blnSearchByOR As Boolean, Optional v_strWildChar As String = "%") As String

        '   This function is used to turn the available quick-search lines into a SQL where clause for the main listing
        '   on certain types of window.

        '   The caller passes in the array of search lines, type indicates LIKE, EQUALS or DATE based searching, boolean
        '   parameter determines whether AND or OR is used, and the wildcard type is also passed in.

        '   The function returns a where clause WITHOUT the WHERE or ORDER BY keywords.

        Dim i As Integer
        Dim datToday As Date
        Dim strValue, strSearchJoin As String
        
        '   The search line conditions are separated by OR / AND depending on v_blnSearchByOR
        strSearchJoin = " AND "
        If v_blnSearchByOR = True Then strSearchJoin = " OR "
        GetWhereFromQuickSearch = ""
        For i = 0 To UBound(arrSearch)
            '   Only Fields with not-null conditions and values/empty states have where-clauses
            '   Numeric Fields cannot feature Empty states, so condition is dependent on item data
            If arrSearch(i, 4) = "N" Then
                GetWhereFromQuickSearch = GetWhereFromQuickSearch & "(" & arrSearch(i, 12) & "." & arrSearch(i, 0) & " Is Null"
                Select Case arrSearch(i, 5)
                    Case "C", "M"
                        GetWhereFromQuickSearch = GetWhereFromQuickSearch & " OR " & arrSearch(i, 12) & "." & arrSearch(i, 0) & " = ''"
                    Case "N", "S", "A"
                        GetWhereFromQuickSearch = GetWhereFromQuickSearch & " OR " & arrSearch(i, 12) & "." & arrSearch(i, 0) & " = 0"
                    Case "D"
                        GetWhereFromQuickSearch = GetWhereFromQuickSearch & " OR " & arrSearch(i, 12) & "." & arrSearch(i, 0) & " = " & SQLDate(intDBType, datToday, Nothing)
                End Select
                GetWhereFromQuickSearch = GetWhereFromQuickSearch & ")" & strSearchJoin
            Else
                '   Only Fields with not-null conditions AND values (i.e. defined AND/OR empty similarly) have where clauses
                If Not Trim(arrSearch(i, 1)) = Trim(arrSearch(i, 3)) And Not Trim(arrSearch(i, 1)) = "" And (arrSearch(i, 5) <> "D" Or (arrSearch(i, 5) = "D" And Not IsEmptyDate(arrSearch(i, 1)))) Then
                    If Not Trim(arrSearch(i, 2)) = Trim(arrSearch(i, 3)) And Not Trim(arrSearch(i, 2)) = "" And (arrSearch(i, 5) <> "D" Or (arrSearch(i, 5) = "D" And Not IsEmptyDate(arrSearch(i, 2)))) Then
   
                        '   Between two numeric/date values
                        GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 0) & " >= " & SQLFieldType(arrSearch(i, 1), arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, Nothing, arrSearch(i, 16), "") & strSearchJoin
                        GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 0) & " <= " & SQLFieldType(arrSearch(i, 2), arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, Nothing, arrSearch(i, 16), "") & strSearchJoin
                    Else
                        '   This part of statement compares only lower limit values
                        If arrSearch(i, 4) = "L" Then
                            If arrSearch(i, 5) = "C" Or arrSearch(i, 5) = "M" Then
                                strValue = arrSearch(i, 1)
                                If intDBType = 2 Then
                                    strValue = Replace(strValue, "_", "[_]")
                                ElseIf intDBType = 0 Then
                                    strValue = Replace(strValue, "*", "[*]")
                                    strValue = Replace(strValue, "#", "[#]")
                                    strValue = Replace(strValue, "?", "[?]")
                                    strValue = Replace(strValue, "-", "[-]")
                                    strValue = Replace(strValue, "!", "[!]")
                                End If
                                GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 0) & " Like '" & SQLFieldType(strValue, arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, True, arrSearch(i, 16), "") & v_strWildChar & "'" & strSearchJoin
                            End If
                        Else
                        '   This part of statement compares only match values
                            If arrSearch(i, 4) = "A" Then
                                strValue = arrSearch(i, 1)
                                If intDBType = 2 Then
                                    strValue = Replace(strValue, "_", "[_]")
                                ElseIf intDBType = 0 Then
                                    strValue = Replace(strValue, "*", "[*]")
                                    strValue = Replace(strValue, "#", "[#]")
                                    strValue = Replace(strValue, "?", "[?]")
                                    strValue = Replace(strValue, "-", "[-]")
                                    strValue = Replace(strValue, "!", "[!]")
                                End If
                                If arrSearch(i, 5) = "C" Or arrSearch(i, 5) = "M" Then
                                    GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 0) & " Like '" & v_strWildChar & SQLFieldType(strValue, arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, True, arrSearch(i, 16), "") & v_strWildChar & "'" & strSearchJoin
                                End If
                            Else
                                '   This part of statement compares only soundex values
                                If arrSearch(i, 4) = "S" Then
                                    GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 18) & " Like '" & SQLFieldType(Soundex(arrSearch(i, 1)), arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, True, arrSearch(i, 16), "") & v_strWildChar & "'" & strSearchJoin
                                Else
                                    '   Date operator
                                    If arrSearch(i, 5) = "D" And arrSearch(i, 14) = "Y" Then
                                        If intDBType = 0 Then   'Microsoft Access
                                            GetWhereFromQuickSearch = GetWhereFromQuickSearch & "DateDiff('d'," & arrSearch(i, 12) & "." & arrSearch(i, 0) & ", " & SQLFieldType(arrSearch(i, 1), arrSearch(i, 5), arrSearch(i, 13), "N", intDBType, Nothing, arrSearch(i, 16), "") & ") = 0" & strSearchJoin
                                        Else
                                            GetWhereFromQuickSearch = GetWhereFromQuickSearch & "DateDiff(dd," & arrSearch(i, 12) & "." & arrSearch(i, 0) & "," & SQLFieldType(arrSearch(i, 1), arrSearch(i, 5), arrSearch(i, 13), "N", intDBType, Nothing, arrSearch(i, 16), "") & ") = 0" & strSearchJoin
                                        End If
                                    Else
                                        '   On database type 2, flagged Boolean fields are compared as IsNull(Field,0) = 1|0
                                        If arrSearch(i, 5) = "B" And intDBType = 2 And arrSearch(i, 16) = "Y" Then
                                            GetWhereFromQuickSearch = GetWhereFromQuickSearch & "IsNull(" & arrSearch(i, 12) & "." & arrSearch(i, 0) & ",0) = " & SQLFieldType(arrSearch(i, 1), arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, Nothing, arrSearch(i, 16), "") & strSearchJoin
                                        Else
                                            GetWhereFromQuickSearch = GetWhereFromQuickSearch & arrSearch(i, 12) & "." & arrSearch(i, 0) & " = " & SQLFieldType(arrSearch(i, 1), arrSearch(i, 5), arrSearch(i, 13), arrSearch(i, 14), intDBType, Nothing, arrSearch(i, 16), "") & strSearchJoin
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

        If Len(Trim(GetWhereFromQuickSearch)) > 0 Then
            GetWhereFromQuickSearch = "(" & VB.Left(GetWhereFromQuickSearch, Len(GetWhereFromQuickSearch) - Len(strSearchJoin)) & ")"
        End If

    End Function

    Private Const pRESIZEFIELD = 65

    Public Function SQLFieldType(ByVal varText As Object, ByVal strFieldType As String, ByVal strFieldEncrypt As String, _
    ByVal strFieldInclTime As String, ByVal intDBType As Integer, Optional ByVal bolNoPharen As Object = Nothing,
    Optional ByVal v_strCheckBoxType As String = "N",
    Optional ByVal v_strMask As String = "") As String
        Dim strTmp As String = ""
        Dim bolCheckEnc As Boolean

        bolNoPharen = IIf(Not IsNothing(bolNoPharen), bolNoPharen, False)
        varText = CheckEncrypt(strFieldEncrypt, RTrim(varText), bolCheckEnc)

        Select Case strFieldType
            Case "C", "M"
                If bolNoPharen Then
                    'Masked fields dont add pharentheses
                    If Len(Trim(v_strMask)) > 0 Then
                        strTmp = ApConv(SU(varText))
                    Else
                        strTmp = ApConv(varText)
                    End If
                Else
                    'Masked fields dont add pharentheses
                    If Len(Trim(v_strMask)) > 0 Then
                        strTmp = "'" & ApConv(SU(varText)) & "'"
                    Else
                        strTmp = "'" & ApConv(varText) & "'"
                    End If
                End If

            Case "D"
                If Not bolCheckEnc Then
                    If strFieldInclTime = "Y" Then
                        strTmp = SQLDate(intDBType, CDate(varText), varText)
                    Else
                        strTmp = SQLDate(intDBType, CDate(varText))
                    End If
                Else
                    strTmp = "'" & varText & "'"
                End If

            Case "N", "S", "A"
                If Not bolCheckEnc Or bolNoPharen Then
                    strTmp = NCSQL(varText)
                Else
                    strTmp = "'" & NCSQL(varText) & "'"
                End If

            Case "B" '1 byte is saved which is ok in SQL Server
                If VarType(varText) = vbString And Asc(varText) >= pRESIZEFIELD Then
                    If varText = "True" Or varText = "False" Then
                        varText = CBool(varText)
                    Else
                        varText = IIf(varText = "Y", 1, 0)
                    End If
                End If

                If bolNoPharen Then
                    strTmp = IIf(varText = 0, "N", "Y")
                Else
                    If v_strCheckBoxType = "Y" Then
                        If intDBType = 0 Then
                            strTmp = IIf(varText = 0, varText, "-1")
                        Else
                            strTmp = IIf(varText = 0, 0, 1)
                        End If
                    Else
                        strTmp = "'" & IIf(varText = 0, "N", "Y") & "'"
                    End If
                End If
        End Select

        SQLFieldType = strTmp

    End Function

	Function CheckEncrypt(strEncrypted As String, varValue As Object, Optional bolEncrypted As Boolean = False) As Object
		' Only an exact "Y" encrypts. Any other value, including "y" or empty, is returned
		' unchanged.
		If strEncrypted = "Y" Then
			CheckEncrypt = xx_crypt(CStr(varValue))
			bolEncrypted = True
		Else
			CheckEncrypt = varValue
			bolEncrypted = False
		End If
	End Function

Public Function SU(ByVal strString As String) As String

'e.g. __hello_world_ -> hello_world

    Dim i As Long, t As String

    ' Trailing spaces are removed first so they cannot hide trailing underscores, e.g. "__ab_ "
    ' gives "ab".
    strString = RTrim(strString)

    'pick up the index of the first non-underscore
    For i = 1 To Len(strString)
        t = Mid(strString, i, 1)
        ' If every character is an underscore, i ends at Len + 1 and the result is "".
        If t <> "_" Then Exit For
    Next

    'trim leading underscores
    strString = Right(strString, Len(strString) - (i - 1))

    'pick up the index of the last non-underscore
    For i = Len(strString) To 1 Step -1
        t = Mid(strString, i, 1)
        If t <> "_" Then Exit For
    Next

    'trim trailing underscores
    strString = Left(strString, Len(strString) - (Len(strString) - i))

    SU = strString

End Function

End Module
