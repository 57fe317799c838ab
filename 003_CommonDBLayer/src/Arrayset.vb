''' <summary>
''' Keeps a query result in memory as a two-dimensional array held by a clsGlobal, with a Collection
''' of Field objects describing its columns and a current-row cursor with BOF/EOF flags. Setting SQL
''' parses TableName; Refresh then runs SQL through CommonDBParent.OpenSQL and passes the returned
''' column definitions and data to SetFields, which rebuilds Fields and points each Field at the
''' same GlobalFields. The cursor index lives in GlobalFields.Counter, and every Move method clamps
''' it to 0..MaxRows. AddToDB and DeleteFromDB build INSERT and DELETE text from the current row's
''' Field values and run it through the parent, so CommonDBParent must be set first.
''' </summary>
Public Class Arrayset

    ''' <summary>
    ''' Builds one INSERT for the current row from every Field marked FieldToDB. Binary columns and
    ''' any column named ROWID are skipped. A column is also skipped when its upper-cased, trimmed
    ''' name equals the parameter, so the parameter only matches when it is passed in upper case.
    ''' For example, Name (adVarChar) and Age (adInteger, 5) give "INSERT INTO T (Name, Age) VALUES
    ''' ('…', 5)", where the quoted text is the value after Utility.CC and Utility.ApConv.
    ''' </summary>
    Public Sub AddToDB(Optional ByVal v_lngPrimaryFieldName As String = "")

        Dim lngPos As Integer
        Dim lngColCount As Integer
        Dim objField As Field
        Dim strFieldNames As String
        Dim strValues As String
        Dim objFieldType As Field.FieldType
        Dim strSQL As String


        strFieldNames = ""
        strValues = ""

        lngColCount = Fields.Count
        For lngPos = 1 To lngColCount
            objField = Fields(lngPos)

            ' Fields is a 1-based Collection, so positions run 1 to Count.
            If Fields(lngPos).FieldToDB Then
                If (Fields(lngPos).FType <> Field.FieldType.adBinary And _
                     Fields(lngPos).FType <> Field.FieldType.adLongVarBinary) And _
                     Not (UCase(Trim(Fields(lngPos).Name)) = "ROWID") _
                     And Not (UCase(Trim(Fields(lngPos).Name)) = v_lngPrimaryFieldName) Then


                    strFieldNames = strFieldNames & Fields(lngPos).Name & ", "

                    objFieldType = objField.FType

                    Select Case objFieldType

                        Case Field.FieldType.adBSTR, Field.FieldType.adChar, Field.FieldType.adVarChar, Field.FieldType.adWChar, _
                                Field.FieldType.adBinary, Field.FieldType.adLongVarBinary, Field.FieldType.adLongVarChar
                            strValues = strValues & "'" & Utility.ApConv(Utility.CC(Fields(lngPos).Value)) & "', "

                        Case Field.FieldType.adDate, Field.FieldType.adDBDate, Field.FieldType.adDBTime, _
                                Field.FieldType.adDBTimeStamp

                            ' A date that is Nothing or that Utility.IsEmptyDate reports as empty
                            ' becomes SQL Null. Otherwise it is written in a fixed yyyy-MM-dd
                            ' HH:mm:ss literal, so the text does not depend on the regional date
                            ' format.
                            If Not IsNothing(Fields(lngPos).Value) And Not Utility.IsEmptyDate(Fields(lngPos).Value) Then

                                strValues = strValues & "'" & Format(Fields(lngPos).Value, "yyyy-MM-dd HH:mm:ss") & "', "
                            Else
                                strValues = strValues & "Null, "
                            End If

                        Case Field.FieldType.adBoolean 'Convert to 1 and 0

                            ' False converts to 0 and gives 0; any true value gives 1, so the
                            ' column receives a numeric flag rather than True/False text.
                            strValues = strValues & IIf(CBool(Fields(lngPos).Value) = 0, 0, 1) & ", "


                        Case Field.FieldType.adCurrency, Field.FieldType.adNumeric, Field.FieldType.adDouble, _
                                Field.FieldType.adVarNumeric, Field.FieldType.adSingle, Field.FieldType.adChapter
                            'If you have extended this class to inlcude your database numeric fields
                            'add then to the case statements

                            strValues = strValues & Fields(lngPos).SQLValue & ", "

                        Case Else
                            ' Other types, integers among them, are concatenated from Value with
                            ' no quoting.
                            strValues = strValues & Fields(lngPos).Value & ", "
                    End Select
                End If
            End If
        Next

        ' Each name and value was appended with a trailing ", ", so two characters are cut from
        ' each list. If no field qualifies, both lists stay empty and the statement still runs
        ' with empty parentheses.
        If Len(strFieldNames) > 0 Then
            strFieldNames = Left(strFieldNames, Len(strFieldNames) - 2)
            strValues = Left(strValues, Len(strValues) - 2)
        End If

        strSQL = "INSERT INTO " & TableName & " (" & strFieldNames & ") " & "VALUES (" & strValues & ")"
        m_objCommonDBParent.ExecuteSQL(strSQL)
    End Sub

    Public Sub CloseArraySet()

        ' Errors are ignored here so that releasing the references cannot fail the close. Clearing
        ' m_arrPrimaryFields also makes the next GetPrimaryKey reload the key names.
        On Error Resume Next

        Fields = Nothing
        m_arrPrimaryFields = Nothing

        On Error GoTo 0
    End Sub

    Public Sub DeleteFromDB()

        Dim strSQL As String

        ' The WHERE clause is built from the current row's key values, so it has to be built
        ' before Delete removes that row and moves the cursor.
        strSQL = "DELETE FROM " & TableName & " WHERE " & GetPrimaryKey()

        m_objCommonDBParent.ExecuteSQL(strSQL)

        ' After the database delete, the same row is removed from the in-memory array.
        Delete()

    End Sub

#Region "Global Functions"

    ''' <summary>
    ''' Field objects for each column. SetFields keys each one by name, with only the first of any
    ''' duplicate names getting a key.
    ''' </summary>
    Public Fields As New Collection

    ''' <summary>
    ''' Holds the state that this set's Field objects are given: cursor (Counter), data array
    ''' (Coldata), last row and column indexes (MaxRows, MaxFields) and the Cloned flag with
    ''' OriginalColData.
    ''' </summary>
    Public GlobalFields As New clsGlobal

    ''' <summary>
    ''' Overwritten by ParseTableName each time SQL is assigned. It is upper case when it comes from
    ''' there.
    ''' </summary>
    Public TableName As String

    ''' <summary>
    ''' Default member, so set(x) returns Fields(x). The index may be a 1-based position or a field
    ''' name key.
    ''' </summary>
    Default Public ReadOnly Property DefField(ByVal Index As Object) As Field
        Get
            Return Fields(Index)
        End Get
    End Property

    ''' <summary>
    ''' The cursor is stored in GlobalFields.Counter, not in this object. Anything that reads
    ''' Counter from the same clsGlobal sees the row that this set is on.
    ''' </summary>
    Private Property ArrPosition() As Long
        Get
            ArrPosition = GlobalFields.Counter
        End Get
        Set(ByVal value As Long)
            GlobalFields.Counter = value
        End Set
    End Property

    ''' <summary>
    ''' The DefNull values below are the placeholders AddNew writes into a new row, chosen by column
    ''' type. SetFields and Clone also pass them to each Field and to GlobalFields.
    ''' </summary>
    Private m_varDefNullString As Object
    Friend Property DefNullString() As Object
        Get
            DefNullString = m_varDefNullString
        End Get
        Set(ByVal value As Object)
            m_varDefNullString = value
        End Set
    End Property

    Private m_varDefNullNumeric As Object
    Friend Property DefNullNumeric() As Object
        Get
            DefNullNumeric = m_varDefNullNumeric
        End Get
        Set(ByVal value As Object)
            m_varDefNullNumeric = value
        End Set
    End Property

    Private m_varDefNullDate As Object
    Friend Property DefNullDate() As Object
        Get
            DefNullDate = m_varDefNullDate
        End Get
        Set(ByVal value As Object)
            m_varDefNullDate = value
        End Set
    End Property

    Private m_varDefNullBoolean As Object
    Friend Property DefNullBoolean() As Object
        Get
            DefNullBoolean = m_varDefNullBoolean
        End Get
        Set(ByVal value As Object)
            m_varDefNullBoolean = value
        End Set
    End Property


    Public Property AbsolutePosition() As Long
        Get
            AbsolutePosition = ArrPosition
        End Get
        Set(ByVal value As Long)
            ' On an empty set (MaxRows -1) the assignment is ignored. Otherwise the value is
            ' clamped: with MaxRows 4, setting 7 leaves position 4 with EOF True, and setting -2
            ' leaves 0 with BOF True.
            If GlobalFields.MaxRows > -1 Then
                BOF = False
                EOF = False
                ArrPosition = value
                If ArrPosition > GlobalFields.MaxRows Then
                    EOF = True
                    ArrPosition = GlobalFields.MaxRows
                End If
                If ArrPosition < 0 Then
                    BOF = True
                    ArrPosition = 0
                End If
            End If
        End Set
    End Property

    Public Sub AddNew()

        Dim intCounter As Integer
        Dim intColcount As Integer
        Dim intColOrdinal As Integer
        Dim objField As Field

        BOF = False
        EOF = False

        ' The cursor goes to MaxRows as it stands after GlobalFields.AddRow, and the loop fills
        ' that row.
        GlobalFields.AddRow()
        ArrPosition = GlobalFields.MaxRows

        intColcount = GlobalFields.MaxFields

        ' Column ordinals are 0-based up to MaxFields inclusive, while Fields is 1-based, hence
        ' the +1. Only the listed types get a DefNull value; adChar, adVarChar, adWChar and
        ' adNumeric fall to Case Else and get Nothing.
        For intColOrdinal = 0 To intColcount

            objField = Fields(intColOrdinal + 1)

            Select Case objField.FType
                Case Field.FieldType.adBSTR, Field.FieldType.adBinary, Field.FieldType.adLongVarBinary, Field.FieldType.adLongVarChar
                    GlobalFields(ArrPosition, intColOrdinal) = DefNullString
                Case Field.FieldType.adInteger, Field.FieldType.adTinyInt, Field.FieldType.adSmallInt, _
                        Field.FieldType.adBigInt, Field.FieldType.adSingle, Field.FieldType.adDouble, Field.FieldType.adCurrency
                    GlobalFields(ArrPosition, intColOrdinal) = DefNullNumeric
                Case Field.FieldType.adBoolean
                    GlobalFields(ArrPosition, intColOrdinal) = DefNullBoolean
                Case Field.FieldType.adDate, Field.FieldType.adDBDate, Field.FieldType.adDBTime, Field.FieldType.adDBTimeStamp, Field.FieldType.adFileTime
                    GlobalFields(ArrPosition, intColOrdinal) = DefNullDate
                Case Else
                    GlobalFields(ArrPosition, intColOrdinal) = Nothing
            End Select

        Next intColOrdinal


        ' When Cloned is set, the original-value store gets the same placeholders, so the new
        ' row's current and original values start out equal.
        If GlobalFields.Cloned Then
            For intColOrdinal = 0 To intColcount

                objField = Fields(intColOrdinal + 1)

                Select Case objField.FType
                    Case Field.FieldType.adBSTR, Field.FieldType.adBinary, Field.FieldType.adLongVarBinary, Field.FieldType.adLongVarChar
                        GlobalFields.OriginalDataValue(ArrPosition, intColOrdinal) = DefNullString
                    Case Field.FieldType.adInteger, Field.FieldType.adTinyInt, Field.FieldType.adSmallInt, _
                            Field.FieldType.adBigInt, Field.FieldType.adSingle, Field.FieldType.adDouble, Field.FieldType.adCurrency
                        GlobalFields.OriginalDataValue(ArrPosition, intColOrdinal) = DefNullNumeric
                    Case Field.FieldType.adBoolean
                        GlobalFields.OriginalDataValue(ArrPosition, intColOrdinal) = DefNullBoolean
                    Case Field.FieldType.adDate, Field.FieldType.adDBDate, Field.FieldType.adDBTime, Field.FieldType.adDBTimeStamp, Field.FieldType.adFileTime
                        GlobalFields.OriginalDataValue(ArrPosition, intColOrdinal) = DefNullDate
                    Case Else
                        GlobalFields.OriginalDataValue(ArrPosition, intColOrdinal) = Nothing
                End Select

            Next intColOrdinal

        End If
    End Sub

    Public ReadOnly Property ArrayCount() As Long
        Get
            ' Returns the last row index, not a row count: three rows give 2, and an empty set
            ' gives -1.
            ArrayCount = -1
            If GlobalFields.MaxFields > -1 Then ArrayCount = GlobalFields.MaxRows
        End Get
    End Property

    ''' <summary>
    ''' Builds a separate Arrayset with new Field objects bound to the clone's own GlobalFields. The
    ''' clone's Cloned flag is False whatever the source's is.
    ''' </summary>
    Public Function Clone() As Arrayset

        Dim intPos As Integer
        Dim intColCount As Integer
        Dim objNewField As Field
        Dim objClone As CommonDBLayer.Arrayset
        Dim objNewGlobals As clsGlobal

        objClone = New CommonDBLayer.Arrayset
        objNewGlobals = New clsGlobal

        objClone.CommonDBParent = CommonDBParent
        objClone.TableName = TableName
        ' Assigning SQL re-runs ParseTableName, so the clone's TableName ends up parsed from SQL,
        ' replacing the value copied on the line before.
        objClone.SQL = SQL
        objClone.GlobalFields.Counter = GlobalFields.Counter
        objClone.GlobalFields.Coldata = GlobalFields.Coldata
        objClone.GlobalFields.MaxRows = GlobalFields.MaxRows
        objClone.GlobalFields.MaxFields = GlobalFields.MaxFields
        objClone.GlobalFields.Cloned = False

        objClone.GlobalFields.DefNullBoolean = DefNullBoolean
        objClone.GlobalFields.DefNullDate = DefNullDate
        objClone.GlobalFields.DefNullNumeric = DefNullNumeric
        objClone.GlobalFields.DefNullString = DefNullString
        objClone.DefNullBoolean = DefNullBoolean
        objClone.DefNullDate = DefNullDate
        objClone.DefNullNumeric = DefNullNumeric
        objClone.DefNullString = DefNullString

        intColCount = Fields.Count
        For intPos = 1 To intColCount

            objNewField = New Field

            objNewField.Name = Fields(intPos).Name
            objNewField.FType = Fields(intPos).FType
            objNewField.Size = Fields(intPos).Size
            objNewField.ColPos = Fields(intPos).ColPos
            objNewField.FieldToDB = Fields(intPos).FieldToDB
            objNewField.DefNullBoolean = DefNullBoolean
            objNewField.DefNullDate = DefNullDate
            objNewField.DefNullNumeric = DefNullNumeric
            objNewField.DefNullString = DefNullString
            ' Each new Field is bound to the clone's GlobalFields, so moving in the clone goes
            ' through its Counter and not the source's.
            objNewField.GlobalFields = objClone.GlobalFields

            objClone.Fields.Add(objNewField, objNewField.Name)

            objNewField = Nothing
        Next intPos

        ' Set last, when MaxRows is already known, so the position is clamped against the copied
        ' data. When the set is empty the setter does nothing and the Counter copied above stays.
        objClone.AbsolutePosition = AbsolutePosition

        Return objClone

    End Function

    ''' <summary>
    ''' Removes the current row from the in-memory data only; the database is not touched here.
    ''' </summary>
    Public Function Delete() As Boolean

        BOF = False
        EOF = False

        ' Coldata is indexed (column, row), so removing index ArrPosition in the second dimension
        ' drops the current record from every column.
        If GlobalFields.MaxFields > -1 Then
            GlobalFields.Coldata = RemoveCol(GlobalFields.Coldata, ArrPosition)
            GlobalFields.MaxRows = GlobalFields.MaxRows - 1

            If GlobalFields.Cloned Then
                GlobalFields.OriginalColData = RemoveCol(GlobalFields.OriginalColData, ArrPosition)
            End If
        End If

        ' RemoveCol gives Nothing when the last remaining row is removed. The set is then marked
        ' empty with the cursor at -1. Otherwise the cursor stays on the same index, moving back
        ' one only when the last row was deleted.
        If IsNothing(GlobalFields.Coldata) Then
            ArrPosition = -1
            GlobalFields.MaxRows = -1
            BOF = True
            EOF = True
        Else
            If ArrPosition > GlobalFields.MaxRows Then ArrPosition = GlobalFields.MaxRows
        End If

    End Function

    ''' <summary>
    ''' Copies the array into a new one whose second dimension is one shorter, skipping index
    ''' intCol2Remove. For example, with second-dimension UBound 3 and index 1 removed, new indices
    ''' 0, 1, 2 hold old 0, 2, 3. A one-entry dimension gives Nothing.
    ''' </summary>
    Private Function RemoveCol(ByVal arrArray As Object, ByVal intCol2Remove As Long) As Object

        Dim intRow As Integer
        Dim intCol As Integer
        Dim intNewCol As Integer
        Dim intRows As Integer
        Dim intCols As Integer
        Dim arrNew As Object

        intRows = UBound(arrArray, 1)
        intCols = UBound(arrArray, 2)
        If intCols - 1 < 0 Then
            RemoveCol = Nothing
            Exit Function
        End If
        arrNew = New Object(intRows, intCols - 1) {}

        intNewCol = -1
        For intCol = 0 To intCols
            If intCol <> intCol2Remove Then
                intNewCol = intNewCol + 1

                For intRow = 0 To intRows
                    If VarType(arrArray(intRow, intCol)) = VariantType.Object Then

                        arrNew(intRow, intNewCol) = arrArray(intRow, intCol)
                    Else

                        arrNew(intRow, intNewCol) = arrArray(intRow, intCol)
                    End If
                Next intRow
            End If
        Next intCol

        RemoveCol = arrNew

    End Function

    Public Function IsEmptySet() As Boolean
        IsEmptySet = (GlobalFields.MaxRows = -1)
    End Function

    ''' <summary>
    ''' With v_lngStart given, the move is counted from that index instead of the cursor. For
    ''' example, with MaxRows 9, Move(3, 8) reaches 11, so it stops at 9 with EOF True. On an empty
    ''' set nothing changes.
    ''' </summary>
    Public Sub Move(ByVal v_lngNumRecords As Long, Optional ByVal v_lngStart As Long = -1)

        If GlobalFields.MaxRows > -1 Then
            BOF = False
            EOF = False
            If v_lngStart > -1 Then ArrPosition = v_lngStart
            ArrPosition = ArrPosition + v_lngNumRecords
            If ArrPosition > GlobalFields.MaxRows Then
                EOF = True
                ArrPosition = GlobalFields.MaxRows
            End If
            If ArrPosition < 0 Then
                BOF = True
                ArrPosition = 0
            End If
        End If
    End Sub

    Public Sub MoveFirst()
        BOF = False
        EOF = False
        ' The cursor is set to 0 even on an empty set; the BOF and EOF getters still report True
        ' there, because they check MaxRows.
        ArrPosition = 0
    End Sub

    Public Sub MoveLast()
        BOF = False
        EOF = False
        If GlobalFields.MaxRows > -1 Then
            ArrPosition = GlobalFields.MaxRows
        Else
            BOF = True
            EOF = True
        End If
    End Sub

    Public Sub MoveNext()

        If GlobalFields.MaxRows > -1 Then
            BOF = False
            EOF = False
            ArrPosition = ArrPosition + 1
            If ArrPosition > GlobalFields.MaxRows Then
                EOF = True
                ArrPosition = GlobalFields.MaxRows
            End If
        End If
    End Sub

    Public Sub MovePrevious()

        If GlobalFields.MaxRows > -1 Then
            BOF = False
            EOF = False
            ArrPosition = ArrPosition - 1
            If ArrPosition < 0 Then
                BOF = True
                ArrPosition = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the text after the first " FROM " up to the earliest following WHERE, ORDER BY, HAVING
    ''' or GROUP BY, or to the end of the string. For "SELECT * FROM Orders WHERE Id = 1", " FROM "
    ''' starts at 9, so the name starts at 15 and " WHERE " is at 21. Mid(15, 6) gives "ORDERS".
    ''' </summary>
    Private Sub ParseTableName()

        Dim arrKeywords(3) As String
        Dim lngTNStart As Integer
        Dim Position As Integer
        Dim intCount As Integer
        Dim intFound As Integer
        Dim strUpperSQL As String

        strUpperSQL = UCase(m_strSQL)

        arrKeywords(0) = " WHERE "
        arrKeywords(1) = " ORDER BY "
        arrKeywords(2) = " HAVING "
        arrKeywords(3) = " GROUP BY "

        'Find the start of the table name
        lngTNStart = InStr(strUpperSQL, " FROM ") + 6

        Position = 0
        For intCount = 0 To UBound(arrKeywords)
            intFound = InStr(lngTNStart, strUpperSQL, arrKeywords(intCount))
            ' Keeps the smallest match position, so whichever keyword comes first ends the name,
            ' whatever the order of the keyword list.
            If intFound > 0 And (Position = 0 Or intFound < Position) Then Position = intFound
        Next intCount

        If Position = 0 Then Position = Len(strUpperSQL) + 1

        TableName = Mid(strUpperSQL, lngTNStart, Position - lngTNStart)

    End Sub

    Public Sub Refresh()

        Dim objNewFlds As Object = Nothing
        Dim dataIn As Object = Nothing

        ' The two variables passed to OpenSQL are then handed to SetFields as the column
        ' definitions and the data. On a False result the current fields and data stay unchanged.
        If CommonDBParent.OpenSQL(SQL, dataIn, objNewFlds, True) Then
            EOF = False
            BOF = False
            ArrPosition = 0
            SetFields(objNewFlds, dataIn)
        End If

    End Sub

    ''' <summary>
    ''' Cached primary-key column names for TableName. It is loaded on the first GetPrimaryKey call
    ''' and cleared by New and CloseArraySet.
    ''' </summary>
    Private m_arrPrimaryFields As Object

    ''' <summary>
    ''' Builds "key = value AND …" from the current row for each primary-key name the parent
    ''' reports. For example, Id (integer 7) and Code (text) give "Id = 7 AND Code = '…'". Names are
    ''' matched case-insensitively, but the key name is written as the parent returned it.
    ''' </summary>
    Private Function GetPrimaryKey() As String
        Dim lngPos As Integer
        Dim lngFieldPos As Integer
        Dim lngNumrows As Integer
        Dim intCount As Integer
        Dim objField As Field


        If IsNothing(m_arrPrimaryFields) Then
            m_arrPrimaryFields = m_objCommonDBParent.GetPrimaryFields(TableName)

        End If


        If Not IsNothing(m_arrPrimaryFields) Then
            lngNumrows = UBound(m_arrPrimaryFields)
            For intCount = 0 To lngNumrows

                lngFieldPos = Fields.Count

                For lngPos = 1 To lngFieldPos
                    objField = Fields(lngPos)
                    If UCase(Fields(lngPos).Name) = UCase(m_arrPrimaryFields(intCount)) Then

                        Select Case objField.FType

                            Case Field.FieldType.adBSTR, Field.FieldType.adChar, Field.FieldType.adVarChar, Field.FieldType.adWChar, _
                                    Field.FieldType.adBinary, Field.FieldType.adLongVarBinary, Field.FieldType.adLongVarChar
                                GetPrimaryKey = GetPrimaryKey & m_arrPrimaryFields(intCount) & " = '" & _
                                            Utility.ApConv(Fields(lngPos).Value) & "' AND "

                            Case Field.FieldType.adDate, Field.FieldType.adDBDate, Field.FieldType.adDBTime, _
                                Field.FieldType.adDBTimeStamp

                                GetPrimaryKey = GetPrimaryKey & m_arrPrimaryFields(intCount) & " = '" & _
                                            Format(Fields(lngPos).Value, "yyyy-MM-dd HH:mm:ss") & "' AND "

                            Case Else
                                GetPrimaryKey = GetPrimaryKey & m_arrPrimaryFields(intCount) & " = " & _
                                            Fields(lngPos).Value & " AND "
                        End Select

                        Exit For
                    End If
                Next lngPos

                ' The inner loop only leaves early through Exit For, so lngPos past the last
                ' position means no loaded Field matches this key name.
                If lngPos > lngFieldPos Then
                    Err.Raise(vbObjectError + 513, "CommonDBLayer.ArraySet", "Primary Key Field Not Loaded")
                End If

            Next intCount

            If Len(GetPrimaryKey) = 0 Then
                Err.Raise(vbObjectError + 513, "CommonDBLayer.ArraySet", "No Primary Key Defined")
            End If

            ' Removes the trailing " AND ", which is five characters.
            GetPrimaryKey = Left(GetPrimaryKey, Len(GetPrimaryKey) - 5)

        Else

            Err.Raise(vbObjectError + 513, "CommonDBLayer.ArraySet", "No Primary Key Defined")

        End If

    End Function

    ''' <summary>
    ''' Clears Fields and rebuilds them from the column definitions, which are indexed (column,
    ''' 0=name, 1=type, 2=size). The data is indexed (column, row), so its second-dimension UBound
    ''' becomes MaxRows. Nothing for the definitions leaves Fields empty and GlobalFields unchanged;
    ''' Nothing for the data makes the set empty.
    ''' </summary>
    Public Sub SetFields(ByRef R_arrColDefs As Object, ByRef r_arrData As Object)

        'This function is used to populate an arrayset object with the data that is passed in
        'via the r_arrData and R_arrColDefs parameters.  It simply creates a line of definable
        'field objects that are appended to the internal fields collection of this object.
        'It then simply places the data in these fields

        Dim lngPos As Long
        Dim MaxCol As Long
        Dim lngCol As Long
        Dim objNewField As Field

        ' Removing index 1 Count times empties the collection, because each removal shifts the
        ' rest down.
        For lngCol = 1 To Fields.Count
            Fields.Remove(1)
        Next

        If IsNothing(R_arrColDefs) Then Exit Sub

        If IsNothing(r_arrData) Then
            ArrPosition = -1
            GlobalFields.MaxRows = -1
        Else
            GlobalFields.Coldata = r_arrData
            GlobalFields.MaxRows = UBound(r_arrData, 2)
        End If

        MaxCol = UBound(R_arrColDefs, 1)

        GlobalFields.MaxFields = MaxCol
        GlobalFields.DefNullBoolean = DefNullBoolean
        GlobalFields.DefNullDate = DefNullDate
        GlobalFields.DefNullString = DefNullString
        GlobalFields.DefNullNumeric = DefNullNumeric

        For lngCol = 0 To MaxCol

            objNewField = New Field
            objNewField.Name = R_arrColDefs(lngCol, 0)
            objNewField.FType = R_arrColDefs(lngCol, 1)
            objNewField.Size = R_arrColDefs(lngCol, 2)
            ' ColPos is the 0-based column index into the data array, matching the ordinals AddNew
            ' uses.
            objNewField.ColPos = lngCol
            objNewField.DefNullBoolean = DefNullBoolean
            objNewField.DefNullDate = DefNullDate
            objNewField.DefNullString = DefNullString
            objNewField.DefNullNumeric = DefNullNumeric
            objNewField.FieldToDB = True
            objNewField.GlobalFields = GlobalFields

            For lngPos = 1 To Fields.Count
                If Fields(lngPos).Name = R_arrColDefs(lngCol, 0) Then
                    Exit For
                End If
            Next lngPos

            ' Only the first field with a given name gets a name key; later duplicates are added
            ' without a key and can be reached only by position.
            If lngPos > Fields.Count Then
                Fields.Add(objNewField, R_arrColDefs(lngCol, 0))
            Else
                Fields.Add(objNewField)
            End If

            objNewField = Nothing
        Next lngCol
    End Sub

#End Region

#Region "Public Functions"
    Private m_blnBOF As Boolean
    Public Property BOF() As Boolean
        Get
            ' Reports True on an empty set regardless of the stored flag; the same rule holds for
            ' EOF.
            If GlobalFields.MaxRows = -1 Then BOF = True : Exit Property
            BOF = m_blnBOF
        End Get
        Set(ByVal value As Boolean)
            m_blnBOF = value
        End Set
    End Property

    Private m_blnEOF As Boolean
    Public Property EOF() As Boolean
        Get
            If GlobalFields.MaxRows = -1 Then EOF = True : Exit Property
            EOF = m_blnEOF
        End Get
        Set(ByVal value As Boolean)
            m_blnEOF = value
        End Set
    End Property

    Private m_strSQL As String
    Friend Property SQL() As String
        Get
            SQL = m_strSQL
        End Get
        Set(ByVal value As String)
            ' Each assignment re-parses and replaces TableName, so SQL must be set before anything
            ' that relies on TableName.
            m_strSQL = value
            ParseTableName()
        End Set
    End Property

    ''' <summary>
    ''' Used for ExecuteSQL, GetPrimaryFields and OpenSQL; it must be set before Refresh, AddToDB or
    ''' DeleteFromDB.
    ''' </summary>
    Private m_objCommonDBParent As clsCommonDBLayer
    Friend Property CommonDBParent() As clsCommonDBLayer
        Get
            CommonDBParent = m_objCommonDBParent
        End Get
        Set(ByVal value As clsCommonDBLayer)
            m_objCommonDBParent = value
        End Set
    End Property

#End Region

#Region "Init"
    ''' <summary>
    ''' A new set starts empty: MaxRows -1 makes BOF, EOF and IsEmptySet report True. MaxFields 0
    ''' makes ArrayCount return -1.
    ''' </summary>
    Public Sub New()
        GlobalFields.Counter = 0
        GlobalFields.Coldata = Nothing
        GlobalFields.OriginalColData = Nothing
        GlobalFields.Cloned = False
        GlobalFields.MaxFields = 0
        GlobalFields.MaxRows = -1
        m_arrPrimaryFields = Nothing
    End Sub
#End Region
End Class
