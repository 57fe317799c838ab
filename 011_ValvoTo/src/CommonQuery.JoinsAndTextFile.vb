' Builds join clauses for SQL in several syntaxes and exports query results to quoted
' comma-separated, tab-separated or fixed-width text files. Add2Joins grows FROM and WHERE strings
' that the caller passes by reference, using a syntax picked by the database type number.
' WriteTextFile gets its SQL from BuildSQLString and runs it through one database layer. It then
' writes the header and each row through clsPL, using the per-column settings in colSelect.
Imports CommonDBLayer

Partial Public Module CommonQuery

    ''' <summary>
    ''' Basic and Reference are aliases, so they hold 1 and 0 and compare equal to Main_Screen and
    ''' All.
    ''' </summary>
    Public Enum LevelType
        All = 0
        Main_Screen = 1
        Grids_On_Main = 2
        Grids_On_Grids_On_Main = 3
        Basic = Main_Screen
        Reference = All
    End Enum

    ''' <summary>
    ''' Uppercases all names, then extends r_strFrom and r_strWhere in the caller's variables.
    ''' Conditions added to the WHERE text always end in " AND ", so the caller must trim the last
    ''' one. For types 0, 2 and 3, r_strChildTable comes back holding the alias actually used in the
    ''' join.
    ''' </summary>
    Private Sub Add2Joins(ByVal v_strParentTable As String, ByVal v_strParentField As String, ByRef r_strChildTable As String, ByVal v_strChildField As String, _
                        ByRef r_strFrom As String, ByRef r_strWhere As String, ByVal intDBType As Integer, Optional ByVal v_strAlias As String = "")
        'This sub adds joins to the FROM and WHERE clauses, depending upon the ChildTable and Child Field passed to this procedure
        'We must consider the fact that 2 joins may be occurring on the same table, in which case we will need to also specify
        'an alias for the name of the child table that is being joined to the parent table.

        Dim v_intExistingJoin As Integer
        Dim lngCount As Integer
        Dim strAlias As String
        Dim strChildTmp As String = ""

        strAlias = ""

        'v_strAlias used in call from IsForeignKey sub in clsProject, to pass in alias as
        'object name when returning object linkfields
        v_strParentTable = UCase(v_strParentTable)
        v_strParentField = UCase(v_strParentField)
        r_strChildTable = UCase(r_strChildTable)
        v_strChildField = UCase(v_strChildField)

        ' An empty FROM is seeded with the parent table, so the first join has something to attach
        ' to.
        If Len(r_strFrom) = 0 Then
            r_strFrom = v_strParentTable
        End If

        Select Case intDBType
            Case 1
                ' Adds the child table only if it is not already listed in the middle, at the
                ' start or at the end of the comma list, or as the only table. For example, with
                ' "ORDERS, CUSTOMERS" and child CUSTOMERS, the end check matches and nothing is
                ' added.
                If InStr(r_strFrom, ", " & r_strChildTable & ", ") = 0 And Left(r_strFrom, Len(r_strChildTable & ", ")) <> r_strChildTable & ", " And Right(r_strFrom, Len(", " & r_strChildTable)) <> ", " & r_strChildTable And r_strChildTable <> r_strFrom Then
                    r_strFrom = r_strFrom & ", " & UCase(r_strChildTable)
                End If

                ' Marks the child side with (+) so that parent rows are kept when no child row
                ' matches.
                r_strWhere = r_strWhere & UCase(r_strChildTable) & "." & UCase(v_strChildField) & "(+) = " & v_strParentTable & "." & v_strParentField & " AND "

            Case 0, 2, 3

                ' This compares the child table with the whole FROM text, so it only catches the
                ' case where FROM is still just the child table.
                If UCase(r_strChildTable) = UCase(r_strFrom) Then
                    'you are trying to join a table to itself - can't do that!
                    Exit Sub
                End If

                'Check to see if we already have this join
                If UCase(r_strChildTable & "." & v_strChildField) = UCase(v_strParentTable & "." & v_strParentField) Then
                    Exit Sub
                End If

                lngCount = 0

                ' Without an alias, the table name serves as its own alias, giving "LEFT JOIN B B
                ' ON B.F".
                If Len(Trim(v_strAlias)) = 0 Then
                    v_strAlias = r_strChildTable
                End If

                ' If this table, alias and child field are already joined, FROM is left unchanged.
                v_intExistingJoin = InStr(r_strFrom, "LEFT JOIN " & r_strChildTable & " " & v_strAlias & " ON " & v_strAlias & "." & v_strChildField)
                If v_intExistingJoin = 0 Then
                    ' The same table and alias are joined on a different field, so the new
                    ' condition is added to that existing ON clause instead of adding a second
                    ' join.
                    v_intExistingJoin = InStr(r_strFrom, "LEFT JOIN " & r_strChildTable & " " & v_strAlias)
                    If v_intExistingJoin = 0 Then
                        ' Each join wraps everything before it in parentheses. FROM "A" with
                        ' parent A.ID and child B.AID becomes "(A LEFT JOIN B B ON B.AID = A.ID)",
                        ' and a later join to C nests this again inside "(... LEFT JOIN C C ON
                        ' ...)".
                        r_strFrom = "(" & r_strFrom & " LEFT JOIN " & r_strChildTable & " " & v_strAlias & " ON " & v_strAlias & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField & ")"
                    Else
                        ' The first ")" after the existing join closes its ON clause, because each
                        ' join is closed by its own parenthesis. The extra " AND alias.field =
                        ' parent.field" is spliced in just before that parenthesis.
                        v_intExistingJoin = InStr(v_intExistingJoin, r_strFrom, ")")
                        r_strFrom = Left(r_strFrom, v_intExistingJoin - 1) & " AND " & v_strAlias & "." & v_strChildField & " = " & v_strParentTable & "." & v_strParentField & Mid(r_strFrom, v_intExistingJoin)
                    End If
                End If

                'change r_strchildtable to v_stralias for use in addcondition
                r_strChildTable = v_strAlias

            Case Else
                If InStr(r_strFrom, ", " & r_strChildTable & ", ") = 0 And Left(r_strFrom, Len(r_strChildTable & ", ")) <> r_strChildTable & ", " And Right(r_strFrom, Len(", " & r_strChildTable)) <> ", " & r_strChildTable And r_strChildTable <> r_strFrom Then
                    r_strFrom = r_strFrom & ", " & UCase(r_strChildTable)
                End If

                'Ensure only one reference is added per join
                If InStr(r_strWhere, UCase(r_strChildTable) & "." & UCase(v_strChildField) & " =* " & v_strParentTable & "." & v_strParentField) = 0 Then
                    r_strWhere = r_strWhere & UCase(r_strChildTable) & "." & UCase(v_strChildField) & " =* " & v_strParentTable & "." & v_strParentField & " AND "
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when the query yielded a result array and every line was written. File
    ''' type "C" wraps values in quotes and separates them with commas, "T" separates them with
    ''' tabs, and a blank type gives fixed-width output. Any other type joins the values with no
    ''' separator.
    ''' </summary>
    Public Function WriteTextFile(ByVal v_intDBType As Integer, ByVal objSWCommonDB As clsCommonDBLayer, ByVal objRefCommonDB As clsCommonDBLayer, ByVal v_lngTableNumber As Long, ByVal colSelect As Collection, _
                                ByVal colWhere As Collection, ByVal r_objQBFields As Collection, _
                                ByVal v_strFileName As String, _
                                ByVal v_blnAddHeader As Boolean, ByVal v_strFileType As String, ByVal v_strWhereClause As String, ByVal r_blnUseWhereForJoins As Boolean) As Boolean

        Dim arrResults As Object = Nothing
        Dim intColumnCount As Integer
        Dim intRowCount As Integer
        Dim intRow As Integer
        Dim strValue As String
        Dim strLine As String
        Dim objPL As clsPL
        Dim objRs As Object
        Dim strSQL As String
        Dim v_strHaving As String
        Dim strFmt As String
        Dim strADDFmtDecDigits As String
        Dim strADDFmtIntDigits As String
        Dim strFieldType As String
        Dim intCounter As Integer
        Dim strHeaderFields As String

        WriteTextFile = False

        'Call Function to build SQL String
        Dim hint As String = ""
        ' The SQL is built with objRefCommonDB but run against objSWCommonDB.
        strSQL = BuildSQLString(v_intDBType, objRefCommonDB, v_lngTableNumber, colSelect, colWhere, r_objQBFields, "", "", v_strWhereClause, False, hint, r_blnUseWhereForJoins)

        ' Query errors are swallowed here. arrResults then stays Nothing, so no file is opened and
        ' the function returns False.
        On Error Resume Next
        objSWCommonDB.OpenSQL(strSQL, arrResults, Nothing, False)
        On Error GoTo 0

        If Not IsNothing(arrResults) Then
            objPL = New clsPL
            objPL.OpenFile(v_strFileName)
            On Error GoTo CloseOnError

            ' The results are indexed (row, column) and UBound gives the last index, so both loops
            ' run up to these values inclusively.
            intRowCount = UBound(arrResults, 1)
            intColumnCount = UBound(arrResults, 2)

            If v_blnAddHeader = True Then
                'add header information
                strLine = ""
                If v_strFileType = "C" Then
                    strLine = """"
                End If
                For intCounter = 0 To intColumnCount
                    ' colSelect is 1-based while the result columns are 0-based, hence the +1. The
                    ' columns in colSelect must line up one to one with the selected columns.
                    strHeaderFields = colSelect.Item(intCounter + 1).Title
                    ' Header titles are sized only for fixed-width files. Each title goes through
                    ' PadRight and then keeps its last NumChars characters.
                    If (Len(Trim(v_strFileType)) = 0) And (colSelect.Item(intCounter + 1).NumChars > 0) Then
                        strHeaderFields = PadRight(strHeaderFields, colSelect.Item(intCounter + 1).NumChars, "")
                        strHeaderFields = Right(strHeaderFields, colSelect.Item(intCounter + 1).NumChars)
                    End If

                    strLine = strLine & strHeaderFields
                    If (v_strFileType = "C") And (intCounter < intColumnCount) Then
                        ' With the opening and closing quotes added around the loop, two columns A
                        ' and B give "A","B".
                        strLine = strLine & """,""" 'Close quote; comma, 'Open quote"
                    End If

                    If (v_strFileType = "T") And (intCounter < intColumnCount) Then
                        strLine = strLine & vbTab
                    End If
                Next intCounter
                If v_strFileType = "C" Then
                    strLine = strLine & """"
                End If
                objPL.PrintLine(strLine)
            End If

            For intRow = 0 To intRowCount
                strLine = ""
                If v_strFileType = "C" Then
                    strLine = """"
                End If

                For intCounter = 0 To intColumnCount
                    ' A column with a FieldFormat uses Format; any other column goes through CC
                    ' before the type-specific sizing below.
                    If (Len(colSelect.Item(intCounter + 1).FieldFormat) > 0) Then
                        strValue = Format(arrResults(intRow, intCounter), colSelect.Item(intCounter + 1).FieldFormat)
                    Else
                        strValue = CC(arrResults(intRow, intCounter))
                    End If

                    Select Case colSelect.Item(intCounter + 1).FieldType
                        ' Date and string columns keep their first NumChars characters, unlike the
                        ' Case Else branch, which keeps the last ones.
                        Case "D", "S"
                            If (colSelect.Item(intCounter + 1).NumChars > 0) Then
                                strValue = PadRight(strValue, colSelect.Item(intCounter + 1).NumChars, "")
                                strValue = Left(strValue, colSelect.Item(intCounter + 1).NumChars)
                            End If
                        Case "N"
                            strADDFmtDecDigits = ""
                            strADDFmtIntDigits = ""
                            ' Builds a numeric format string. With FmtIntDigits 3, FmtDecDigits 2
                            ' and LeadingZeros set, the format is "000.00", so 5 is written as
                            ' 005.00.
                            If colSelect.Item(intCounter + 1).FmtDecDigits > 0 Then
                                strADDFmtDecDigits = "." & StrDup(colSelect.Item(intCounter + 1).FmtDecDigits, "0")
                            End If
                            If colSelect.Item(intCounter + 1).FmtIntDigits > 0 Then
                                If colSelect.Item(intCounter + 1).LeadingZeros Then
                                    strADDFmtIntDigits = strADDFmtIntDigits & StrDup(colSelect.Item(intCounter + 1).FmtIntDigits, "0")
                                Else
                                    strADDFmtIntDigits = strADDFmtIntDigits & StrDup(colSelect.Item(intCounter + 1).FmtIntDigits, " ")
                                End If
                            End If
                            strFmt = strADDFmtIntDigits & strADDFmtDecDigits
                            If Len(strFmt) > 0 Then
                                ' The already formatted text is converted back through NC before
                                ' the numeric format is applied.
                                strValue = Format(NC(strValue), strFmt)
                            End If
                            If colSelect.Item(intCounter + 1).NumChars > 0 Then
                                ' Pads on the left with zeros or spaces and then keeps the
                                ' rightmost NumChars characters. With NumChars 6 and zero padding,
                                ' "5.00" becomes "005.00".
                                strValue = PadLeft(strValue, colSelect.Item(intCounter + 1).NumChars, IIf(colSelect.Item(intCounter + 1).LeadingZeros, "0", " "))
                                strValue = Right(strValue, colSelect.Item(intCounter + 1).NumChars)
                            End If
                        Case Else
                            ' Other field types are sized only in fixed-width output, keeping
                            ' their rightmost NumChars characters.
                            If (Len(Trim(v_strFileType)) = 0) And (colSelect.Item(intCounter + 1).NumChars > 0) Then
                                strValue = PadRight(strValue, colSelect.Item(intCounter + 1).NumChars, "")
                                strValue = Right(strValue, colSelect.Item(intCounter + 1).NumChars)
                            End If
                    End Select

                    strLine = strLine & strValue
                    If (v_strFileType = "C") And (intCounter < intColumnCount) Then
                        strLine = strLine & """,""" 'Close quote; comma, 'Open quote"
                    End If
                    If (v_strFileType = "T") And (intCounter < intColumnCount) Then
                        strLine = strLine & vbTab
                    End If
                Next intCounter
                If v_strFileType = "C" Then
                    strLine = strLine & """"
                End If
                objPL.PrintLine(strLine)
            Next intRow

            ' The handler is cleared before closing, so a failure in CloseFile is not sent back to
            ' CloseOnError.
            On Error GoTo 0
            objPL.CloseFile()
            WriteTextFile = True
        End If
        Exit Function

' Reached only after objPL has been opened. The file is closed and the error is rethrown, so the
' caller gets an exception rather than False.
CloseOnError:
        objPL.CloseFile()
        Throw Err.GetException()

    End Function

End Module
