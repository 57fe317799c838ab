Imports Pridavo_Controls_VB6
Imports CommonSystem.clsCommonSystem
Imports CommonDBLayer


Public Module Utility
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//  Module   :  Utility
    '//  File     :  Utility.vb
    '//
    '//  Purpose  :  This module contains subroutines to add commas, filter single qoutes
    '//              and pad the beginning and end of a string.
    '//_______________________________________________________________________________________________________________
    '//  Revision History
    '//  Rev #  |Date                  | Description
    '//_______________________________________________________________________________________________________________
    '      1     26 July 1999          ReWrite of existing functions and
    '//                                new functions that will be widely used.
    '      2     17 November 1999      Create Sequence added
    '//
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//

    'Old stuff from Module 11

    Public Const pACCESS = 0
    Public Const pORACLE = 1
    Public Const pSQLSERVER = 2
    Public Const pMYSQL = 3

    Public Function AC(ByVal v_strWord As String) As String
        AC = IIf(Len(Trim(v_strWord)) > 0, ", ", "") & Trim(v_strWord)
    End Function

    Public Function DynamicPassword() As Long

        DynamicPassword = Now.Year * Now.Day * Now.Month * Now.Hour * 5

    End Function

    Public Function DynamicPasswordUnlimited() As Long

        DynamicPasswordUnlimited = Now.Year * Now.Day * Now.Month * Now.Hour * 7

    End Function

    Public Function xx_crypt3(ByVal v_strWord As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    crypt - crypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to be coded
        '// Returns: coded string
        '//_______________________________________________________________________________________
        '//
        Dim intIndex As Integer
        Dim intResult As Integer
        Dim intRnd As Integer
        Dim intLen As Integer
        Dim strLetter As String

        xx_crypt3 = ""
        v_strWord = Trim(UCase(v_strWord))
        intRnd = Int(Rnd() * 26 + 1) + 64
        xx_crypt3 = xx_crypt3 & Chr(intRnd)  ' adds random capital letter
        Rnd(-1)
        Randomize(intRnd)                   'initializes rnd with given value
        intLen = Len(Trim(v_strWord))
        For intIndex = 1 To intLen
            strLetter = Mid(v_strWord, intIndex, 1)
            intResult = Int(Rnd() * 26 + 1)
            intResult = intResult + Asc(strLetter) - 26
            If intResult >= 65 Then
                xx_crypt3 = xx_crypt3 & Chr(intResult) 'adds coded letter
            Else
                xx_crypt3 = xx_crypt3 & PadLeft(Trim(Str(intResult)), 2, "0") 'adds coded letter
            End If
        Next

    End Function

    Public Function xx_uncrypt3(ByVal v_strWord As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    uncrypt - uncrypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to uncrypt
        '// Returns: uncoded string
        '//_______________________________________________________________________________________
        '//
        Dim intIndex As Integer
        Dim intLetter As Integer
        Dim intRnd As Integer
        Dim strLetter As String
        xx_uncrypt3 = ""

        v_strWord = Trim(UCase(v_strWord))
        If Len(v_strWord) > 0 Then
            intRnd = Asc(Mid(v_strWord, 1, 1)) 'first letter is the rnd seed
            Rnd(-1)
            Randomize(intRnd)
            For intIndex = 2 To Len(Trim(v_strWord))
                strLetter = Mid(v_strWord, intIndex, 1)
                If strLetter >= "0" And strLetter <= "9" Then
                    intIndex = intIndex + 1
                    strLetter = strLetter + Mid(v_strWord, intIndex, 1)
                    intLetter = Val(strLetter)
                Else
                    intLetter = Asc(strLetter)
                End If
                intLetter = intLetter - Int(Rnd() * 26 + 1) + 26
                xx_uncrypt3 = xx_uncrypt3 & Chr(intLetter)
            Next
        End If
    End Function

    Public Function getchar(ByVal instring As String, ByVal InCount As Integer) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    getchar - gets the char from the string at the specifiec position
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  instring string
        '//          InCount   position to retrieve
        '//_______________________________________________________________________________________
        '//
        Dim strOutChar As String
        strOutChar = Mid(instring, InCount, 1)
        getchar = strOutChar
    End Function

    Public Function NewSeqID(ByVal r_objCommonDB As clsCommonDBLayer,
                             ByVal v_strTableName As String,
                             ByVal v_strFieldName As String,
                             ByVal v_strSeqTableName As String,
                             ByVal v_strSeqFieldName As String,
                             Optional v_blnForceSequence As Boolean = False) As Long
        '////////////////////////////////////////////////////////////////////////////
        '//Date Time   :xx/xx/xxxx
        '//Name       :
        '//Purpose    :gets the next record key
        '//
        '//The logic goes through the following steps:
        '// 1/ it first asks the seq table for the next available sequence if it exists or returns 0
        '//    if the table does contain any rows it sets the sequence to 0. IF it does contain records it
        '// 2/ it increases the seq in the table by one and calculates the key by adding one to the key.
        '//    Then if the key obtained in step 1 is higher or equal to the key in the table all is fine.
        '//    If not the key is incremented by one until the new key is higher than the key in the table.
        '//    The new sequence is then saved in the sequence table.
        '// 3/ Potential problems occur with non stardard entries in the primary key. To prevent parental abuse
        '//    we will use a process to override any incorrect entries that are higher than the system key.
        '// 4/ If the force sequence key word is used then the system just gets the next sequence from the table
        '//    without trying to work out the highest key.
        '//
        '//
        '//Change History:
        '//
        '////////////////////////////////////////////////////////////////////////////
        Dim varSeq As Object = Nothing
        Dim varKey As Object = Nothing
        Dim strSQL As String
        Dim lngSeq As Long

        lngSeq = 1
        strSQL = "SELECT " & (v_strSeqFieldName) & " FROM " & (v_strSeqTableName)

        If r_objCommonDB.OpenSQL(strSQL, varSeq, Nothing, False) Then
            If Not IsNothing(varSeq) Then
                ' Update the sequence table as your worried that the table already contains a key (we are not to sure)
                ' This basically means that the sequence has been manully fiddled with.
                strSQL = "UPDATE " & v_strSeqTableName & " SET " & v_strSeqFieldName & " = " & NC(varSeq(0, 0)) + 1
                Call r_objCommonDB.ExecuteSQL(strSQL)
                lngSeq = NC(varSeq(0, 0)) + 1
                If Not v_blnForceSequence Then ' Unless we are told not to check...
                    strSQL = "SELECT Max(" & v_strFieldName & ") FROM " & v_strTableName
                    If r_objCommonDB.OpenSQL(strSQL, varKey, Nothing, False) Then
                        If Not IsNothing(varKey) Then
                            If Val(NC(varKey(0, 0))) > NC(varSeq(0, 0)) Then
                                strSQL = "UPDATE " & v_strSeqTableName & " SET " & v_strSeqFieldName & " = " & NC(varKey(0, 0)) + 1
                                Call r_objCommonDB.ExecuteSQL(strSQL)
                                lngSeq = NC(varKey(0, 0)) + 1
                            End If
                        End If
                    End If
                End If
            Else
                strSQL = "INSERT INTO " & (v_strSeqTableName) & " (" & (v_strSeqFieldName) & ") VALUES (1)"
                Call r_objCommonDB.ExecuteSQL(strSQL)
            End If
        End If
        NewSeqID = lngSeq
    End Function

    Public Function Divz(ByVal lnTop As Object, ByVal lnBottom As Object, Optional lnResult As Long = 0)
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Divz - Divides one number by another and allows for the denominator to be zero
        '//_______________________________________________________________________________________
        '// Purpose: Performs a division and gets round the divide by zero errors.
        '//_______________________________________________________________________________________
        '// Params:  lnTop     numerator
        '//          lnBottom  denominator
        '//          lnResult  value returned when the denominator is zero
        '//_______________________________________________________________________________________
        '//
        If lnBottom = 0 Then
            Divz = lnResult
        Else
            Divz = lnTop / lnBottom
        End If
    End Function

    Public Sub ArrayCopy(ByVal arrFrom As Object, ByRef arrTo As Object)
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Copies an array to another array
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Dim intSrcRow As Integer
        Dim intSrcCol As Integer
        Dim intDestRow As Integer
        Dim intDestCol As Integer

        If Not IsNothing(arrFrom) Then
            intDestRow = UBound(arrFrom)
            intDestCol = UBound(arrFrom, 2)

            ReDim arrTo(intDestRow, intDestCol)

            For intSrcRow = 0 To intDestRow
                For intSrcCol = 0 To intDestCol
                    arrTo(intSrcRow, intSrcCol) = arrFrom(intSrcRow, intSrcCol)
                Next
            Next
        End If

    End Sub

    Public Function IsEmptyDate(ByVal dteDate As Object) As Boolean
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Tests whether the dates passed in is equal to the dvMinDate global date
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  dvMindte  The global minimum date to perform the comparison with
        '//          Date      The date passed in which often is equal to Null
        '//_______________________________________________________________________________________
        '//
        Dim dvmindte As Date
        IsEmptyDate = True

        If IsNothing(dteDate) Then Exit Function
        If IsDate(dteDate) Then
            IsEmptyDate = CType(dteDate, Date) = dvmindte
        End If

    End Function

    Public Function Max(ByVal varValue1 As Object, ByVal varValue2 As Object) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Max - if there are two variables it will return the biggest one
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Max = varValue1
        If varValue2 > varValue1 Then Max = varValue2
    End Function

    Public Function Min(ByVal varValue1 As Object, ByVal varValue2 As Object) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Min - Return the smallest variable
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Min = varValue1
        If varValue2 < varValue1 Then Min = varValue2
    End Function

    Public Function MyString(ByVal v_lngNumChars As Long, ByVal v_strChar As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    MyString - loads a string with spaces
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Dim i As Long
        Dim strString As String

        strString = ""
        For i = 1 To v_lngNumChars
            strString = strString & v_strChar
        Next

        MyString = strString

    End Function

    Public Function PadLeft(ByVal varString As Object, ByVal intLength As Integer, Optional ByVal strPadChar As String = "") As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    PadLeft - loads a string with pad character so the string is right justified
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Dim strString As String

        varString = Trim(varString)

        If Len(Trim(strPadChar)) = 0 Then strPadChar = " "
        If Len(strPadChar) = 0 Then strPadChar = " "

        If VarType(varString) <> vbString Then
            strString = Str(varString) 'converts any value to string for use on the handling of varString variable that might be something else other than string
        Else
            strString = varString
        End If

        If intLength >= Len(strString) And intLength > 0 Then
            PadLeft = MyString(intLength - Len(strString), strPadChar) & strString
        Else
            PadLeft = strString
        End If

    End Function

    Public Function PadRight(ByVal varString As Object, ByVal intLength As Integer, Optional ByVal strPadChar As String = "") As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    PadRight - loads a string with pad character so the string is left justified
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:
        '//_______________________________________________________________________________________
        '//
        Dim strString As String

        varString = Trim(varString)

        If Len(Trim(strPadChar)) = 0 Then strPadChar = " "
        If Len(strPadChar) = 0 Then strPadChar = " "

        If VarType(varString) <> vbString Then
            strString = Str(varString) 'converts any value to string for use on the handling of varString variable that might be something else other than string
        Else
            strString = varString
        End If

        If intLength >= Len(strString) Then
            PadRight = strString & MyString(intLength - Len(strString), strPadChar)
        Else
            PadRight = strString
        End If
    End Function

    Public Function RemoveRow(ByVal arrArray As Object, ByVal intRow2Remove As Integer) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    RemoveRow - Removes row
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  arrArray an Two Dimensional Array
        '// Returns: Two Dimensional Array
        '//_______________________________________________________________________________________
        '// Revision History
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim arrNewArray As Object
        Dim intNewRow As Integer
        Dim intOldRow As Integer
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intCol2 As Integer

        intRow = UBound(arrArray, 1)    'gets the number of cols in the array
        intCol = UBound(arrArray, 2)    'gets the number of cols in the array

        If intRow - 1 < 0 Then   'no more rows in array
            arrNewArray = Nothing   'basically ereases the array
            RemoveRow = arrNewArray
            Exit Function
        End If

        ReDim arrNewArray(intRow - 1, intCol) 'redim the array, number of cols remain the same! just one row less

        intNewRow = -1
        For intOldRow = 0 To intRow    'loops through the existing rows in arrArray
            If intOldRow <> intRow2Remove Then  'row required
                intNewRow = intNewRow + 1       'next row in the new array
                For intCol2 = 0 To intCol      'gets all cols
                    If VarType(arrArray(intOldRow, intCol2)) = vbObject Then  'is variant of type object?
                        arrNewArray(intNewRow, intCol2) = arrArray(intOldRow, intCol2)
                    Else
                        arrNewArray(intNewRow, intCol2) = arrArray(intOldRow, intCol2) ' just assign to string var (others assume vbVariant)
                    End If
                Next
            End If
        Next

        RemoveRow = arrNewArray
        Exit Function

    End Function

    Public Function AddRow(ByVal arrArray As Object, ByVal intDefCols As Integer) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    AddRow - Adds an empty row to the end of an array
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  arrArray an Two Dimensional Array
        '// Returns: Two Dimensional Array
        '//_______________________________________________________________________________________
        '// Revision History
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim arrNewArray As Object
        Dim intRow As Integer
        Dim intCol As Integer
        Dim intOldRow As Integer
        Dim intNewRow As Integer
        Dim intCol2 As Integer

        If IsNothing(arrArray) Then
            ReDim arrNewArray(0, intDefCols)
            AddRow = arrNewArray
            Exit Function
        End If

        intRow = UBound(arrArray, 1)    'gets the number of cols in the array
        intCol = UBound(arrArray, 2)    'gets the number of cols in the array

        ReDim arrNewArray(intRow + 1, intCol) 'redim the array

        intNewRow = -1
        For intOldRow = 0 To intRow    'loops through the existing rows in arrArray
            For intCol2 = 0 To intCol      'gets all cols
                If VarType(arrArray(intOldRow, intCol2)) = vbObject Then  'is variant of type object?
                    arrNewArray(intOldRow, intCol2) = arrArray(intOldRow, intCol2)
                Else
                    arrNewArray(intOldRow, intCol2) = arrArray(intOldRow, intCol2) ' just assign to string var (others assume vbVariant)
                End If
            Next
        Next

        AddRow = arrNewArray

    End Function

    Public Function ApConv(ByVal strString As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Converts the apost to a double apost
        '// Purpose: String
        '// Params: strString
        '// Returns: converted string
        '// Method: Apost
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim lngPlace As Long

        If IsNothing(strString) Then
            ApConv = ""
            Exit Function
        End If

        If strString = "" Then
            ApConv = ""
            Exit Function
        End If

        lngPlace = InStr(strString, "'")
        Do While lngPlace > 0
            strString = Left(strString, lngPlace) & "'" & Mid(strString, lngPlace + 1)
            lngPlace = InStr(CInt(lngPlace + 2), strString, "'")
        Loop

        ApConv = strString

    End Function

    Public Function ArraySort(ByRef arrSort As Object, Optional ByVal v_intFirstCol2Sort As Integer = 0, Optional ByVal v_intSecondCol2Sort As Integer = -1) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    ArraySort - sorts a two-dimensional array
        '// Purpose:
        '// Params:  arrSort the array to sort
        '//          intFirstCol2Sort sort on this column first
        '//          intSecondCol2Sort sort on this second column last
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim intI As Integer
        Dim intJ As Integer
        Dim intK As Integer
        Dim intHighRow As Integer
        Dim intHighCol As Integer
        Dim intLowRow As Integer
        Dim intLowCol As Integer
        Dim blnChange As Boolean
        Dim varTmp As Object

        intLowRow = LBound(arrSort, 1)   'Gets the first row number
        intHighRow = UBound(arrSort, 1)  'Gets the last row number
        intLowCol = LBound(arrSort, 2)   'Gets the first col number
        intHighCol = UBound(arrSort, 2)  'Gets the last col number
        For intI = intLowRow To intHighRow
            For intJ = intLowRow To intI
                blnChange = False

                If v_intSecondCol2Sort = -1 Then
                    If arrSort(intJ, v_intFirstCol2Sort) > arrSort(intI, v_intFirstCol2Sort) Then
                        blnChange = True
                    End If
                Else    'double sorting
                    If arrSort(intJ, v_intFirstCol2Sort) > arrSort(intI, v_intFirstCol2Sort) Then
                        blnChange = True
                    ElseIf arrSort(intJ, v_intFirstCol2Sort) = arrSort(intI, v_intFirstCol2Sort) And arrSort(intJ, v_intSecondCol2Sort) > arrSort(intI, v_intSecondCol2Sort) Then
                        blnChange = True
                    End If
                End If

                If blnChange Then   'next I perform the switch
                    For intK = intLowCol To intHighCol
                        varTmp = arrSort(intJ, intK)
                        arrSort(intJ, intK) = arrSort(intI, intK)
                        arrSort(intI, intK) = varTmp
                    Next
                End If
            Next
        Next


        ArraySort = arrSort
    End Function

    Public Function SQLStr(ByVal v_lngColType As Long, ByVal v_varValue As Object) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    SQLStr - this function returns a string fit for SQL parsing
        '// Purpose:
        '// Params:  strString the string
        '// Returns: A parsed string
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim strValue As String
        strValue = "Null"
        Select Case v_lngColType
            Case 18, 18, 18, 18, 1, 1, 18
                If Not IsNothing(v_varValue) Then strValue = "'" & ApConv(CStr(v_varValue)) & "'"
            Case 16, 133, 134, 135
                If Not IsNothing(v_varValue) And Not IsEmptyDate(v_varValue) Then strValue = "'" & Format(CType(v_varValue, Object), "yyyy-MM-dd HH:mm:ss") & "'"
            Case Else
                strValue = "" & v_varValue
        End Select
        SQLStr = strValue
    End Function

    Public Function Truncate(ByVal dblNumber As Double, ByVal intDecPos As Integer) As Double
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Truncate - truncates a number to the specified number of decimal places
        '// Purpose:
        '// Params:  dblNumber the Number to truncate
        '//          intDecPos the number of decimal places to truncate
        '// Returns: Truncated number
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//

        Dim strNumEnd As String
        Dim intDotPos As Integer
        strNumEnd = Format(dblNumber, "#.###################")
        intDotPos = InStr(strNumEnd, ".")
        If intDotPos > 0 Then strNumEnd = Mid(strNumEnd, 1, intDotPos) & Mid(strNumEnd, intDotPos + 1, intDecPos)
        Truncate = Val(strNumEnd)
    End Function

    Public Function Round(ByVal dblNumber As Double, ByVal intDecPos As Integer) As Double
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    Round - rounds a number to the specified number of decimal places
        '// Purpose:
        '// Params:  dblNumber the Number to Round
        '//          intDecPos the number of decimal places to Round
        '// Returns: Rounded number
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim dblDiff As Double
        dblDiff = Val("0." & MyString(intDecPos, "0") & "5")   'gets the small difference to be added
        dblNumber = dblNumber + dblDiff
        Round = Truncate(dblNumber, intDecPos)
    End Function

    Public Function WF(ByVal strField As String, ByVal intDBType As Integer, Optional ByVal v_blnCrystalReportsFormatted As Boolean = False) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    WraftField - WraftField - addes square brackets if it's
        '//                                an Access database, a bar if it's an sql because fields
        '//                                might have spaces. In excel there is a problem when the
        '//                                field has a qoute on either side for columns in excel
        '// Purpose:
        '// Params:  strField the Field Name
        '//          intDBType the database type
        '// Returns: Rounded number
        '//_______________________________________________________________________________________
        '// Revision  Date     Notes
        '//  1        23/11/99  Added functionality for Crystal reports.
        '//_______________________________________________________________________________________
        '//
        Select Case intDBType
            Case pACCESS
                If Not v_blnCrystalReportsFormatted Then
                    WF = "[" & strField & "]"
                Else
                    WF = strField
                End If
            Case Else
                WF = strField
        End Select
    End Function

    Public Function xx_crypt(ByVal word As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    crypt - crypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to be coded
        '// Returns: coded string
        '//_______________________________________________________________________________________
        '//
        Dim ind As Integer
        Dim intLen As Integer
        Dim strCoded As String



        xx_crypt = ""
        intLen = Len(Trim(word))
        For ind = 1 To intLen           ' Convert chars to coded
            strCoded = Format(Asc(Mid(word, ind, 1)) - 23, "00")
            xx_crypt = xx_crypt & strCoded
        Next

    End Function


    Public Function xx_uncrypt2(ByVal v_strWord As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    uncrypt - uncrypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to uncrypt
        '// Returns: uncoded string
        '//_______________________________________________________________________________________
        '//
        Dim intIndex As Integer
        Dim intLetter As Integer
        Dim intRnd As Integer
        Dim strLetter As String
        Dim blnNegative As Boolean

        xx_uncrypt2 = ""

        v_strWord = Trim(UCase(v_strWord))
        If Len(v_strWord) > 0 Then
            intRnd = InStr("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", Mid(v_strWord, 1, 1)) 'first letter is the rnd seed
            Rnd(-1)
            Randomize(intRnd)
            blnNegative = False
            For intIndex = 2 To Len(Trim(v_strWord))
                strLetter = Mid(v_strWord, intIndex, 1)
                If strLetter = "-" Then  'when we detect a minus all following numbers are negative until next minus
                    blnNegative = Not blnNegative
                Else
                    If Not blnNegative Then
                        intLetter = InStr("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", strLetter)
                    Else
                        intLetter = InStr("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", strLetter) - 25
                    End If
                    intLetter = intLetter - Int(Rnd() * 25 + 1) + 25
                    If intLetter > 0 Then
                        xx_uncrypt2 = xx_uncrypt2 & Mid("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", intLetter, 1)
                    End If
                End If
            Next
        End If
    End Function

    Public Function xx_crypt2(ByVal v_strWord As String, Optional ByVal v_lngKey As Long = 0) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    crypt - crypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to be coded
        '// Returns: coded string
        '//_______________________________________________________________________________________
        '//
        Dim intIndex As Integer
        Dim intPubKey As Integer
        Dim intResult As Integer
        Dim intLen As Integer
        Dim strLetter As String
        Dim blnNegative As Boolean

        xx_crypt2 = ""
        v_strWord = Trim(UCase(v_strWord))
        Randomize(Second(Now) + v_lngKey)    'initializes rnd with given value
        intPubKey = Int(Rnd() * 25 + 1)       'gets first char, public key
        xx_crypt2 = xx_crypt2 & Mid("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", intPubKey, 1)  'adds first letter
        Rnd(-1)
        Randomize(intPubKey)                'initializes rnd with given value
        blnNegative = False
        intLen = Len(Trim(v_strWord))
        For intIndex = 1 To intLen
            strLetter = Mid(v_strWord, intIndex, 1)
            intResult = Int(Rnd() * 25 + 1)
            intResult = intResult + InStr("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", strLetter) - 25
            If intResult >= 1 Then
                If blnNegative Then
                    blnNegative = False
                    xx_crypt2 = xx_crypt2 & "-"
                End If
                xx_crypt2 = xx_crypt2 & Mid("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", intResult, 1)  'adds coded letter
            Else
                If Not blnNegative Then
                    blnNegative = True
                    xx_crypt2 = xx_crypt2 & "-"
                End If
                xx_crypt2 = xx_crypt2 & Mid("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", intResult + 25, 1)    'adds coded letter
            End If
        Next

    End Function

    Public Function xx_uncrypt(ByVal word As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    uncrypt - uncrypts a string
        '//_______________________________________________________________________________________
        '// Purpose:
        '//_______________________________________________________________________________________
        '// Params:  word          Text to uncrypt
        '// Returns: uncoded string
        '//_______________________________________________________________________________________
        '//
        Dim ind As Integer
        Dim intLen As Integer

        xx_uncrypt = ""
        intLen = Len(Trim(word))
        For ind = 1 To intLen Step 2
            xx_uncrypt = xx_uncrypt & Chr(Val(Mid(word, ind, 2)) + 23)  'adds decoded letter
        Next

    End Function


    Public Function SQLDate(ByVal intDBType As Integer, ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    SQLDate - returns a date for use in an SQL string
        '// Purpose: A date and a database
        '// Params:  varDate the date
        '//          dvDB     the database
        '//          varTime  the time
        '// Returns: a database compatible date
        '// Method:  This function returns a database compatible date depending on if it's
        '//          an Access, SQL Server or Oracle database
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Select Case intDBType

            Case pACCESS
                SQLDate = AccessDate(varDate, varTime)

            Case pORACLE
                SQLDate = ORADate(varDate, varTime)

            Case pMYSQL
                SQLDate = "'" & Format(varDate, "yyyy-MM-dd") & If(IsNothing(varTime), "", " " & Format(varTime, "HH:mm:ss")) & "'"

            Case Else
                SQLDate = SQLServerDate(varDate, varTime)
        End Select

    End Function

    Public Function AccessDate(ByVal dDate As Date, Optional ByVal tTime As Object = Nothing) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    AccessDate - returns a date for use in an SQL string
        '// Purpose: A date
        '// Params:  varDate the date
        '//          varTime  the time
        '// Returns: an Access Date
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim strDate As String
        strDate = "Null"

        If IsDate(dDate) Then
            dDate = CType(dDate, Date)  'convert Object to Date
            If IsNothing(tTime) Then
                strDate = "#" & Format(dDate, "yyyy-MM-dd") & "#"
            Else
                If IsDate(tTime) Then tTime = CType(tTime, Date) 'convert Object to Date
                strDate = "#" & Format(dDate, "yyyy-MM-dd") & " " & Format(tTime, "HH:mm:ss") & "#"
            End If
        End If
        AccessDate = strDate
    End Function

    Public Function ORADate(ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    ORADate - returns a date for use in an SQL statement
        '// Purpose: A date which is compatable with and Oracle database
        '// Params:  varDate the date
        '//          varTime  the time
        '// Returns: an Oracle Date
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim strDate As String
        strDate = "Null"
        If IsDate(varDate) Then
            varDate = CType(varDate, Date) 'convert Object to Date
            If IsNothing(varTime) Then
                strDate = "TO_DATE('" & varDate.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture) & "','dd-MON-yyyy')"
            Else
                If IsDate(varTime) Then varTime = CType(varTime, Date) 'convert Object to Date
                strDate = "TO_DATE('" & varDate.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture) & " " & Format(varTime, "HH:mm:ss") & "','dd-MON-yyyy HH24:MI:SS')"
            End If
        End If
        ORADate = strDate
    End Function

    Public Function SQLServerDate(ByVal varDate As Date, Optional ByVal varTime As Object = Nothing) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    SQLServerDate - returns a date for use in an SQL statement
        '// Purpose: A date that'll work for an SQL database
        '// Params:  varDate the date
        '//          varTime  the time
        '// Returns: an SQL Server Date
        '// Method:  This has to start 18 years after 1899 !!!!
        '//_______________________________________________________________________________________
        '//  Rev#    Date     Changes
        '//   1      2/8/99
        '//
        '//_______________________________________________________________________________________
        '//
        Dim strDate As String
        strDate = "Null"
        If IsDate(varDate) Then
            varDate = CType(varDate, Date) 'convert Object to Date
            If Year(varDate) = 1 Then
                varDate = DateAdd(DateInterval.Year, 1898, varDate)
            End If
            If IsNothing(varTime) Then
                strDate = "CONVERT(DateTime,'" & varDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',101)"
            Else
                If IsDate(varTime) Then varTime = CType(varTime, Date) 'convert Object to Date
                strDate = "CONVERT(DateTime,'" & varDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " " & Format(varTime, "HH:mm:ss") & "',101)"
            End If
        End If
        SQLServerDate = strDate
    End Function

    Public Function NCSQL(ByVal varNum As Object) As Object
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    NCSQL - returns "Null" or a number - suitable for assigning to SQL statement
        '// Purpose:
        '// Params:  varNum a Number
        '// Returns: [[varNum]] if it's not a number "Null" returned
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        NCSQL = "Null"
        If IsNumeric(varNum) Then NCSQL = varNum
    End Function

    Public Function CC(ByVal varString As Object) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    CC - NewConv - converts empty vals or Nulls to empty strings or varString
        '// Purpose: Converts empty vals or Nulls to empty strings or varString
        '// Params:  varString the Value to be checked
        '// Returns: "" or varString
        '// Method: Checks to see if the value is Null or Empty and sets it to empty
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        CC = ""
        If Not IsNothing(varString) AndAlso Not IsDBNull(varString) Then CC = varString
    End Function

    Public Function CleanString(ByVal strString As String) As String
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    CleanString - Loops through the String taking out the spaces
        '// Purpose:
        '// Params:  strString to be cleaned
        '// Returns: cleaned string
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        Dim intInd As Integer
        Dim intLen As Integer
        Dim strLetter As String
        Dim strTmp As String
        strTmp = ""
        strString = Trim(strString)
        intLen = Len(strString)
        For intInd = 1 To intLen
            strLetter = Mid(strString, intInd, 1)
            If Not strLetter = " " Then strTmp = strTmp & strLetter
        Next
        CleanString = strTmp
    End Function

    Public Function NC(ByVal varNumeric As Object) As Double
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    NC - returns 0 or a number - suitable for assigning to SQL statement
        '// Purpose:
        '// Params:  varNumeric a Number
        '// Returns: [[varNumeric]] if it's not a number 0 (zero) returned
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        NC = 0
        If Not IsNothing(varNumeric) And IsNumeric(varNumeric) Then NC = varNumeric
    End Function

    Public Function DC(ByVal varDouble As Object) As Double
        '//////////////////////////////////////////////////////////////////////////////////////////
        '// Name:    DC - returns 0 or a Double - suitable for assigning to SQL statement
        '// Purpose:
        '// Params:  varNumeric a Number
        '// Returns: [[varNumeric]] if it's not a number 0 (zero) returned
        '// Method:
        '//_______________________________________________________________________________________
        '//  Rev#    Date
        '//   1      2/8/99
        '//_______________________________________________________________________________________
        '//
        DC = 0
        If Not IsNothing(varDouble) And IsNumeric(varDouble) Then DC = CDbl(varDouble)
    End Function

    '-----------------------------------------------------------------------------------------------------------

    ' Twips per pixel; the reference screen sets it from the screen's DPI.
    Public g_intDPIFactor As Integer = 15

    Public Function Twips2Pixel(ByVal varNumeric As Object) As Long
        Twips2Pixel = System.Math.Round((NC(varNumeric) / g_intDPIFactor), 0)
    End Function

    Public Function Pixel2Twips(ByVal varNumeric As Object) As Long
        Pixel2Twips = (varNumeric * g_intDPIFactor)
    End Function

	Public Function GetBorders(ByRef r_objForm As Form, ByRef v_lngHorizontal As Long, ByRef v_lngVertical As Long) As Boolean

		Dim lngBorder As Integer
		Dim lngTitle As Integer

		' Calculate the borders of the current version of the form.
		' This is to compensate environments with different theme.
		lngBorder = CInt((r_objForm.Width - r_objForm.ClientSize.Width) / 2)
		lngTitle = r_objForm.Height - r_objForm.ClientSize.Height
		v_lngHorizontal = lngBorder
		v_lngVertical = lngTitle

		GetBorders = True

	End Function

    Public Function CreateFont(ByVal v_strName As String, ByVal v_intSize As Double, ByVal v_blnBold As Boolean, ByVal v_blnItalic As Boolean, Optional ByVal v_blnUnderline As Boolean = False) As Font
        Dim l_objFont As Font
        Dim l_FontFamily As FontFamily
        Dim l_fs As FontStyle

        If v_blnBold And v_blnItalic Then
            l_fs = FontStyle.Bold Or FontStyle.Italic
        ElseIf v_blnBold Then
            l_fs = FontStyle.Bold
        ElseIf v_blnItalic Then
            l_fs = FontStyle.Italic
        Else
            l_fs = FontStyle.Regular
        End If

        If v_blnUnderline Then
            l_fs = l_fs Or FontStyle.Underline
        End If

        ' GDI+ takes only TrueType and OpenType families, so the legacy "MS Sans Serif" name is
        ' mapped to "Microsoft Sans Serif". Any other name must be installed or FontFamily throws.
        l_FontFamily = New FontFamily(IIf(UCase(v_strName) = "MS SANS SERIF", "Microsoft Sans Serif", v_strName).ToString)
        ' The size is in points and may be fractional, for example 8.25.
        l_objFont = New Font(l_FontFamily, v_intSize, l_fs, GraphicsUnit.Point)


        CreateFont = l_objFont
    End Function

    ' WF for a table name: square brackets for Access.
    Public Function WF2(ByVal strTable As String, ByVal intDBType As Integer) As String
        WF2 = IIf(intDBType = pACCESS, "[" & strTable & "]", strTable)
    End Function

    ' Soundex code of a word: its first letter and three digits, e.g. Robert -> R163.
    Public Function Soundex(ByVal v_strWord As String) As String
        Const strCodes As String = "01230120022455012623010202"
        Dim strWord As String = UCase(Trim(v_strWord))
        Dim strLast As String = ""
        Dim strCode As String
        Dim i As Integer
        Soundex = ""
        For i = 1 To Len(strWord)
            If Mid(strWord, i, 1) Like "[A-Z]" Then
                strCode = Mid(strCodes, Asc(Mid(strWord, i, 1)) - 64, 1)
                If Len(Soundex) = 0 Then
                    Soundex = Mid(strWord, i, 1)
                ElseIf strCode <> "0" And strCode <> strLast Then
                    Soundex = Soundex & strCode
                End If
                If InStr("HW", Mid(strWord, i, 1)) = 0 Then strLast = strCode
            End If
        Next
        If Len(Soundex) > 0 Then Soundex = Left(Soundex & "000", 4)
    End Function

End Module
