Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports ValvoTo.CommonFn
Imports ValvoTo.CommonEN

Partial Public Module CommonRef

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
                GetWhereFromQuickSearch = GetWhereFromQuickSearch & ") AND "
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

End Module
