' A lookup input control over a database table that shows one of three child editors. When the
' filtered table has at most MaxRows rows it shows a multi-column combo; otherwise it shows a text
' box or number box with an ellipsis button that opens frmSearch, and a tree button opening
' frmTree appears when a definition row has its branch flag set. arrDefinitions, with a row per
' table column indexed by the pDEF constants, drives the WHERE clause built from column defaults,
' the SELECT list, date formatting for intDBType, ordering and which column is bound. Setting
' TableName calls Refresh, which runs NumRows (building strWhere), picks the editor, lays out and
' calls FillCombo, so objCommonDB, intDBType, arrDefinitions, DefWhereClause and MaxRows must be
' set before it. Value moves between the shown column and the bound column through GetDisplayValue
' and GetBoundValue, and child events are raised again with UniqueID so a host can tell instances
' apart.
Imports CyleNix
Imports CommonDBLayer

Public Class ctlLookup
    ''' <summary>
    ''' Database layer that every query here goes through with OpenSQL, which fills a 2-D result
    ''' array indexed (row, column); it is also handed to frmSearch and frmTree.
    ''' </summary>
    Public objCommonDB As clsCommonDBLayer
    ''' <summary>
    ''' Passed as the first argument of every event this control raises, in place of the child
    ''' control's own argument, so one host handler can serve several lookups.
    ''' </summary>
    Public UniqueID As Object
    ''' <summary>
    ''' Date syntax is chosen from these values and pMYSQL (3). Any other intDBType gets the SQL
    ''' Server form.
    ''' </summary>
    Const pACCESS = 0, pSQLSERVER = 2, pORACLE = 1
    ''' <summary>
    ''' Picks the date syntax in NumRows and FillCombo by comparison with the constants above, and
    ''' is passed on to both dialogs.
    ''' </summary>
    Public intDBType As Integer
    ''' <summary>
    ''' Only the value "N" is tested: in Value Set it makes the combo receive a Long unless the
    ''' first column is forced.
    ''' </summary>
    Public FieldType As String
    ''' <summary>
    ''' When False, FillCombo puts a blank row at the top of the combo so that no choice can be
    ''' made.
    ''' </summary>
    Public FieldRequired As Boolean = False
    ''' <summary>
    ''' Extra condition ANDed into the row count, the combo query and both the GetDisplayValue and
    ''' GetBoundValue lookups; New sets it to empty.
    ''' </summary>
    Public DefWhereClause As String
    ''' <summary>
    ''' Placed ahead of the flagged order columns in FillCombo's ORDER BY.
    ''' </summary>
    Public DefaultOrderBy As String = ""
    Public Silent As Boolean
    ''' <summary>
    ''' Bound value for the text and number kinds, where the box shows column 0's text and this
    ''' holds the bound column's value; the combo kind keeps its own value instead.
    ''' </summary>
    Private BoundValue As Object
    Public EmptyIsValid As Boolean = False
    Public FocusSelect As Boolean
    ''' <summary>
    ''' Row-count threshold: Refresh shows the combo only when NumRows is at most this, and New sets
    ''' it to 200.
    ''' </summary>
    Public MaxRows As Long
    Private m_blnUDFLookup As Boolean
    ''' <summary>
    ''' Handed to frmSearch as its wildcard.
    ''' </summary>
    Public WildChar As String

    ''' <summary>
    ''' When it holds an array, FillCombo uses it as the rows instead of running its query; it must
    ''' then have the (row, column) shape OpenSQL returns, with one column per definition row.
    ''' </summary>
    Public ComboData As Object

    ''' <summary>
    ''' Second index of arrDefinitions, whose first index has one row per table column. Flag entries
    ''' are compared with pINTERSECTFLAG ("Y"), and the type letters tested in this class are C, M,
    ''' D, N, S, A and B.
    ''' </summary>
    Const pDEFCNAME = 0, pDEFCSIZE = 1, pDEFSLABEL = 2, pDEFCTYPE = 3, pDEFENCRYPT = 4, pDEFCOL2BIND = 5, pDEFCUCASE = 6, pDEFDEFAULT = 7, pDEFORDER = 8, pDEFCUSTOMFORMAT = 9, pDEFBRANCHCOL = 10, pDEFLINKTABLENAME = 11, pDEFLINKCNAME = 12, pDEFLINKDISPLAYCNAME = 13, pDEFDISPNODE = 14, pDEFMAXCOLS = 14
    ''' <summary>
    ''' 2-D definition table read by the SQL builders, the key filters and both dialogs; row 0 is
    ''' the shown column and must exist, since Refresh, ordering and key filtering read it directly.
    ''' </summary>
    Public arrDefinitions As Object
    ''' <summary>
    ''' This and NoWarningMsg are handed unchanged to frmSearch.
    ''' </summary>
    Public WarningMsg As String
    Public NoWarningMsg As Boolean
    Private strTableName As String
    ''' <summary>
    ''' WHERE clause (with a trailing space), or empty, rebuilt by each NumRows call and reused by
    ''' FillCombo and frmSearch, so both see the filter from the last count.
    ''' </summary>
    Private strWhere As String
    ''' <summary>
    ''' Editor kinds; intCtlType holds one of them, and before the first Refresh it is 0, the text
    ''' kind.
    ''' </summary>
    Const pCHARACTER = 0, pNUMERIC = 1, pCOMBO = 2
    Private intCtlType As Integer
    ''' <summary>
    ''' Public events mirror the children's events, each with UniqueID as its first argument.
    ''' </summary>
    Public Event Change(ByVal UniqueID As Object)
    Public Event ComboEdit(ByVal UniqueID As Object)
    Public Event Click(ByVal UniqueID As Object)
    Public Event DropDownChange(ByVal UniqueID As Object)
    Public Event DblClick(ByVal UniqueID As Object)
    Public Event GotFocus(ByVal UniqueID As Object)
    Public Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event KeyDown(ByVal UniqueID As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
    Public Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)

    Private m_blnAllowEdit As Boolean
    ''' <summary>
    ''' Also read by Value Get, where an edited combo's unmatched text becomes the value.
    ''' </summary>
    Public Property AllowEdit() As Boolean
        Get
            Return m_blnAllowEdit
        End Get
        Set(ByVal value As Boolean)
            m_blnAllowEdit = value
            ' The combo gets the same setting. FillCombo reapplies it on every fill. An editable
            ' combo takes typed text (a value not on the list, for add-on-the-fly).
            cboField.AllowEdit = value
            cboField.Style = IIf(value, ctlComboBox.StyleType.DropDown, ctlComboBox.StyleType.DropDownList)
        End Set
    End Property

    ''' <summary>
    ''' Stored and pushed to the combo; FillCombo applies it again on each fill.
    ''' </summary>
    Public Property UDFLookup() As Boolean
        Get
            Return m_blnUDFLookup
        End Get
        Set(ByVal value As Boolean)
            m_blnUDFLookup = value
            cboField.UDFLookup = value
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : ShowTree() 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Const pINTERSECTFLAG = "Y"
    ''' <summary>
    ''' True when any definition row has its branch flag set to "Y", and False when arrDefinitions
    ''' is Nothing; it decides whether the tree button is shown, sized and enabled.
    ''' </summary>
    Private Function ShowTree() As Boolean
        Dim counter As Integer
        Dim ubnd As Integer
        ShowTree = False
        If Not IsNothing(arrDefinitions) Then
            ubnd = UBound(arrDefinitions, 1)
            For counter = 0 To ubnd
                If arrDefinitions(counter, pDEFBRANCHCOL) = pINTERSECTFLAG Then
                    ShowTree = True
                    Exit For
                End If
            Next
        End If
    End Function


    '----------------------------------------------------------------------------
    'Procedure Name : NumRows() 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Function NumRows() As Long
        Dim counter As Integer
        Dim udtLookup
        Dim strSql As String


        ' Any runtime error while building or running the count goes to the missing-table message.
        ' A failed OpenSQL also reaches that message, since control falls through to the label. In
        ' both cases the function returns 0.
        On Error GoTo NumRowsError

        strWhere = ""
        ' Each definition row with a default adds "name = literal AND ". Example: Active of type B
        ' with default 1 and Flag of type B with default Y give WHERE Active = 1 AND Flag = 'Y'
        ' after trimming.
        For counter = 0 To UBound(arrDefinitions, 1)
            If Not IsNothing(arrDefinitions(counter, pDEFDEFAULT)) Then
                strWhere = strWhere & arrDefinitions(counter, pDEFCNAME) & " = "
                Select Case arrDefinitions(counter, pDEFCTYPE)
                    Case "C", "M" 'string
                        strWhere = strWhere & "'" & ApConv(arrDefinitions(counter, pDEFDEFAULT)) & "'"
                    ' Date defaults take their literal from the helper for the database type, and
                    ' any type outside the cases listed gets the SQL Server form.
                    Case "D"
                        Select Case intDBType
                            Case pORACLE
                                strWhere = strWhere & ORADate(arrDefinitions(counter, pDEFDEFAULT), Nothing)
                            Case pACCESS
                                strWhere = strWhere & AccessDate(arrDefinitions(counter, pDEFDEFAULT), Nothing)
                            Case pMYSQL
                                strWhere = strWhere & SQLDate(intDBType, arrDefinitions(counter, pDEFDEFAULT), Nothing)
                            Case Else
                                strWhere = strWhere & SQLServerDate(arrDefinitions(counter, pDEFDEFAULT), Nothing)
                        End Select
                    Case "N", "S", "A"
                        strWhere = strWhere & NC(arrDefinitions(counter, pDEFDEFAULT))
                    ' B defaults go in bare when numeric and otherwise go in quoted.
                    Case "B"
                        If IsNumeric(arrDefinitions(counter, pDEFDEFAULT)) Then
                            strWhere = strWhere & arrDefinitions(counter, pDEFDEFAULT)
                        Else
                            strWhere = strWhere & "'" & arrDefinitions(counter, pDEFDEFAULT) & "'"
                        End If
                End Select
                strWhere = strWhere & " AND "
            End If
        Next

        If strWhere <> "" Then
            ' Drops the final " AND " (5 characters) and prefixes WHERE.
            strWhere = "WHERE " & Strings.Left(strWhere, Len(strWhere) - 5) & " "
        End If

        ' DefWhereClause is appended as given, whether or not default-built terms exist.
        If Len(Trim(DefWhereClause)) > 0 Then
            If Len(Trim(strWhere)) = 0 Then
                strWhere = "WHERE " & DefWhereClause & " "
            Else
                strWhere = strWhere & " AND " & DefWhereClause & " "
            End If
        End If

        ' Counts the same filtered set that the combo would load.
        strSql = "SELECT count(*) FROM " & strTableName & " " & strWhere


        If objCommonDB.OpenSQL(strSql, udtLookup, Nothing, False) Then
            NumRows = 0
            ' With no result array the function keeps 0; otherwise it returns the single count
            ' cell.
            If Not IsNothing(udtLookup) Then
                Return CLng(NC(udtLookup(0, 0)))
            End If
            Exit Function
        End If

NumRowsError:
        MsgBox("Table (" & strTableName & ") Does Not Exist!!" & Chr(13) & Err.Description, MsgBoxStyle.Exclamation, "Open Error")

    End Function

    '----------------------------------------------------------------------------
    'Procedure Name : TableName Let 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property TableName() As String
        Get
            Return strTableName
        End Get
        Set(ByVal v_strTableName As String)
            strTableName = v_strTableName
            ' A blank name skips Refresh; any other assignment counts and refills at once, so
            ' every other setting must already be in place.
            If Len(Trim(strTableName)) > 0 Then
                Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Picks the kind from the row count: above MaxRows the text box (or the number box when column
    ''' 0 is numeric) with the ellipsis, otherwise the combo, which is then filled.
    ''' </summary>
    Public Shadows Sub Refresh()
        ' NumRows runs first and rebuilds strWhere, which FillCombo below relies on. Example: with
        ' MaxRows 200, a count of 201 chooses the text kind, or the number kind when column 0's
        ' type is N, A or S, and a count of 200 chooses the combo.
        If NumRows() > MaxRows Then
            intCtlType = IIf(InStr("N|A|S", arrDefinitions(0, pDEFCTYPE)) > 0, pNUMERIC, pCHARACTER)
        Else
            intCtlType = pCOMBO
        End If
        ' Exactly one editor is visible at a time, and the ellipsis goes with the text and number
        ' kinds.
        cboField.Visible = (intCtlType = pCOMBO)
        txtField.Visible = (intCtlType = pCHARACTER)
        dblField.Visible = (intCtlType = pNUMERIC)
        cmdElipse.Visible = (intCtlType <> pCOMBO)
        cmdTree.Visible = ShowTree()
        ' Layout runs after visibility is set, so the tree button is counted when it is shown.
        ResizeLookup()
        ' FillCombo does nothing unless the combo kind was chosen.
        FillCombo()
    End Sub

    ''' <summary>
    ''' Builds the combo's header, widths, alignment and rows from arrDefinitions, then loads the
    ''' rows from ComboData or from a SELECT over the table filtered by strWhere, and records the
    ''' bound and branch columns. A failed query shows the SQL in a message box and leaves the
    ''' combo's rows as they were.
    ''' </summary>
    Private Sub FillCombo()
        Dim arrLookup
        Dim counter As Integer
        Dim counter2 As Integer
        Dim TotalWidth As Integer
        Dim tmpTable As String
        Dim tmpString As String
        Dim tmpFromString As String
        Dim value As String
        Dim sql As String
        Dim intValueCol As Integer
        Dim intBranchCol As Integer
        Dim intDisplayCol As Integer
        Dim intTotalColumns As Integer
        Dim intCounter As Integer
        Dim strLinkCName As String

        If intCtlType = pCOMBO Then
            TotalWidth = 0
            intValueCol = 0
            intBranchCol = 0
            tmpFromString = ""
            tmpString = ""
            tmpTable = ""
            ' One combo column per definition row; UBound gives the last index, hence the +1.
            intTotalColumns = UBound(arrDefinitions, 1)
            cboField.Cols = intTotalColumns + 1
            ' Rows below are built as "|"-joined strings to match this delimiter.
            cboField.ColDelim = "|"
            cboField.FromLookup = True
            cboField.AllowEdit = Me.AllowEdit
            cboField.UDFLookup = Me.UDFLookup
            For counter = 0 To intTotalColumns
                tmpTable = tmpTable & arrDefinitions(counter, pDEFSLABEL) & " | "
                cboField.ColWidth(counter) = arrDefinitions(counter, pDEFCSIZE)
                TotalWidth = TotalWidth + arrDefinitions(counter, pDEFCSIZE)
                ' Types N, A and S are right-aligned as numbers.
                If InStr("N|A|S", arrDefinitions(counter, pDEFCTYPE)) > 0 Then
                    cboField.ColAlignment(counter) = ctlComboBox.ColAlignType.RightCenter
                Else
                    cboField.ColAlignment(counter) = ctlComboBox.ColAlignType.LeftCenter
                End If
                ' The last row flagged as the bind column becomes ValueCol; when no row is
                ' flagged, column 0 is the value.
                If CC(arrDefinitions(counter, pDEFCOL2BIND)) = pINTERSECTFLAG Then
                    intValueCol = counter
                End If
                ' Likewise, the last branch-flagged row becomes BranchCol, and column 0 is used
                ' when no row is flagged.
                If CC(arrDefinitions(counter, pDEFBRANCHCOL)) = pINTERSECTFLAG Then
                    intBranchCol = counter
                End If
                ' Columns without a link table are selected directly. Date columns are converted
                ' to MM/DD/YYYY text in the database, so the combo shows one format on every
                ' engine (style 101 in SQL Server's Convert).
                If Len(Trim(arrDefinitions(counter, pDEFLINKTABLENAME))) = 0 Then
                    If arrDefinitions(counter, pDEFCTYPE) = "D" Then
                        Select Case intDBType
                            Case pORACLE
                                tmpString = tmpString & "TO_CHAR(" & arrDefinitions(counter, pDEFCNAME) & ",'MM/DD/YYYY'), "
                            Case pACCESS
                                tmpString = tmpString & "Format(" & arrDefinitions(counter, pDEFCNAME) & ",'MM/DD/YYYY'), "
                            Case pMYSQL
                                tmpString = tmpString & "DATE_FORMAT(" & arrDefinitions(counter, pDEFCNAME) & ",'%m/%d/%Y'), "
                            Case Else
                                tmpString = tmpString & "Convert(char(10)," & arrDefinitions(counter, pDEFCNAME) & ",101), "
                        End Select
                    Else
                        tmpString = tmpString & arrDefinitions(counter, pDEFCNAME) & ", "
                    End If
                Else
                    ' A link-table column becomes a correlated subquery that reads the display
                    ' column where the link key equals this table's column, aliased
                    ' ParentDescription1, 2 and so on. The loop picks the first number not yet in
                    ' the select list, so two link columns get 1 and 2.
                    intCounter = 0
                    Do
                        intCounter = intCounter + 1
                        strLinkCName = "ParentDescription" & CStr(intCounter)
                        If InStr(tmpString, strLinkCName) = 0 Then
                            tmpString = tmpString & "(SELECT " & arrDefinitions(counter, pDEFLINKDISPLAYCNAME) & " FROM " & arrDefinitions(counter, pDEFLINKTABLENAME) & " " & "WHERE " & arrDefinitions(counter, pDEFLINKCNAME) & " = " & TableName & "." & arrDefinitions(counter, pDEFCNAME) & ") As " & strLinkCName & ", "
                            Exit Do
                        End If
                    Loop
                End If
                ' Order-flagged columns are gathered for ORDER BY in definition order.
                If CC(arrDefinitions(counter, pDEFORDER)) = pINTERSECTFLAG Then
                    tmpFromString = tmpFromString & arrDefinitions(counter, pDEFCNAME) & ", "
                End If
            Next
            ' The drop-down width is the sum of the column sizes plus 27, so sizes 100 and 150
            ' give 277.
            cboField.ListBoxWidth = TotalWidth + 27
            If tmpTable <> "" Then
                ' Removes the trailing " | " (3 characters); the ", " lists below lose 2.
                tmpTable = Strings.Left(tmpTable, Len(tmpTable) - 3)
            End If
            cboField.HeaderText = tmpTable
            If tmpFromString <> "" Then
                tmpFromString = Strings.Left(tmpFromString, Len(tmpFromString) - 2)
            End If
            If tmpString <> "" Then
                tmpString = Strings.Left(tmpString, Len(tmpString) - 2)
            End If
            ' ORDER BY is DefaultOrderBy, if any, followed by the flagged columns, or by column
            ' 0's name when none is flagged. Example: DefaultOrderBy "Code" with Name flagged
            ' gives ORDER BY Code, Name.
            If Len(tmpFromString) > 0 Then
                sql = "SELECT " & tmpString & " FROM " & TableName & " " & strWhere & " ORDER BY " & IIf(Len(DefaultOrderBy) > 0, DefaultOrderBy & ", ", "") & tmpFromString
            Else
                sql = "SELECT " & tmpString & " FROM " & TableName & " " & strWhere & " ORDER BY " & IIf(Len(DefaultOrderBy) > 0, DefaultOrderBy & ", ", "") & arrDefinitions(0, 0)
            End If

            ' ComboData, when supplied, takes priority and the query is skipped entirely.
            If Not IsNothing(ComboData) And IsArray(ComboData) Then
                arrLookup = ComboData
            ElseIf Not objCommonDB.OpenSQL(sql, arrLookup, Nothing, False) Then
                GoTo Error_Handler
            End If
            If Not IsNothing(arrLookup) Then
                With cboField
                    ' In the result the first dimension is rows and the second is columns, so
                    ' intDisplayCol here is the last row index and intTotalColumns is read again
                    ' from the data.
                    intTotalColumns = UBound(arrLookup, 2)
                    intDisplayCol = UBound(arrLookup, 1)
                    .Clear()
                    ' The blank row has 0 in the bound column when that column is N, A or S, and
                    ' is empty elsewhere; for three columns with column 1 bound and numeric it is
                    ' "|0|".
                    If FieldRequired = False Then
                        tmpString = ""
                        For counter2 = 0 To intTotalColumns
                            If intValueCol = counter2 And InStr("N|A|S", arrDefinitions(counter2, pDEFCTYPE)) > 0 Then
                                tmpString = tmpString & "0|"
                            Else
                                tmpString = tmpString & "|"
                            End If
                        Next
                        tmpString = Strings.Left(tmpString, Len(tmpString) - 1)
                        .AddItem(tmpString)
                    End If
                    For counter = 0 To intDisplayCol
                        tmpString = ""
                        For counter2 = 0 To intTotalColumns
                            ' Each cell goes through CheckDecrypt with its column's name and the
                            ' definitions, then through the column's custom Format when one is
                            ' set.
                            value = CheckDecrypt(arrDefinitions(counter2, pDEFCNAME), arrLookup(counter, counter2), arrDefinitions)
                            If Len(Trim(arrDefinitions(counter2, pDEFCUSTOMFORMAT))) > 0 Then
                                value = Format(value, arrDefinitions(counter2, pDEFCUSTOMFORMAT))
                            End If
                            tmpString = tmpString & value & "|"
                        Next
                        tmpString = Strings.Left(tmpString, Len(tmpString) - 1)
                        .AddItem(tmpString)
                    Next
                    ' ValueCol and BranchCol are applied only when data came back; the Else path
                    ' clears the list and leaves them as they were.
                    .ValueCol = intValueCol
                    .BranchCol = intBranchCol
                End With
            Else
                cboField.Clear()
            End If
        End If
        Exit Sub
Error_Handler:
        MsgBox("Error in SQL Statement!" & Chr(13) & sql & Chr(13) & Err.Description, vbOKOnly, Nothing)
    End Sub

    ''' <summary>
    ''' Turns a bound value into the column-0 text shown in the text or number box. It finds the
    ''' first row from index 1 that is flagged as the bind column; with none, column 0 is itself
    ''' bound and the value comes back unchanged. Otherwise it queries column 0 where the bind
    ''' column equals the value, returning "" (or 0 when column 0's type is not C) if nothing
    ''' matches or the query fails.
    ''' </summary>
    Private Function GetDisplayValue(ByVal varBoundValue As Object) As Object
        Dim arrLookup
        Dim counter As Integer
        Dim displaycol As String
        Dim value As Object
        Dim sql As String

        GetDisplayValue = varBoundValue
        displaycol = arrDefinitions(0, 0)
        For counter = 1 To UBound(arrDefinitions, 1)
            If CC(arrDefinitions(counter, pDEFCOL2BIND)) = pINTERSECTFLAG Then
                displaycol = arrDefinitions(counter, 0)
                Exit For
            End If
        Next
        If displaycol <> arrDefinitions(0, 0) Then
            value = ""
            If arrDefinitions(0, 3) <> "C" Then
                value = 0
            End If
            ' counter still points at the flagged row because of Exit For. Bind values of type C
            ' are quoted with apostrophes doubled, and other types go through SqlValue.
            If arrDefinitions(counter, pDEFCTYPE) = "C" Then
                sql = "SELECT " & arrDefinitions(0, 0) & " FROM " & TableName & " WHERE " & displaycol & " = '" & Replace(CStr(varBoundValue), "'", "''") & "'"
            Else
                sql = "SELECT " & arrDefinitions(0, 0) & " FROM " & TableName & " WHERE " & displaycol & " = " & SqlValue(varBoundValue)
            End If
            If Len(Trim(DefWhereClause)) > 0 Then
                sql = sql & " AND " & DefWhereClause
            End If
            If objCommonDB.OpenSQL(sql, arrLookup, Nothing, False) = False Then
                MsgBox("Error in SQL Statement!" & Chr(13) & sql & Chr(13) & Err.Description, vbOKOnly)
            Else
                If IsNothing(arrLookup) = False Then
                    If arrDefinitions(0, pDEFCTYPE) = "C" Then
                        value = CC(arrLookup(0, 0))
                    Else
                        value = NC(arrLookup(0, 0))
                    End If
                End If
            End If
            GetDisplayValue = value
        End If
    End Function
    ''' <summary>
    ''' Numeric input becomes invariant-culture decimal text, so 1234.5 stays 1234.5 whatever the
    ''' local separator. Anything else is quoted with apostrophes doubled, so it's becomes 'it''s'.
    ''' </summary>
    Private Function SqlValue(ByVal v As Object) As String
        If IsNumeric(v) Then
            Return CDec(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & Replace(CStr(v), "'", "''") & "'"
    End Function

    '----------------------------------------------------------------------------
    'Procedure Name : GetBoundValue() 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Function GetBoundValue(ByVal varDisplayValue As Object) As Object
        ' Reverse of GetDisplayValue: given column-0 text, it returns the bound column's value.
        ' The scan has no Exit For, so the last flagged row wins. With no flagged row it returns
        ' the input; with no match it returns "" or 0 by the bind column's type; on a failed query
        ' it shows the SQL and returns the input.
        Dim arrLookup
        Dim counter As Integer
        Dim valuecol As String
        Dim [ctype] As String
        Dim sql As String

        GetBoundValue = varDisplayValue
        valuecol = arrDefinitions(0, 0)
        [ctype] = arrDefinitions(0, 3)
        For counter = 1 To UBound(arrDefinitions, 1)
            If CC(arrDefinitions(counter, pDEFCOL2BIND)) = pINTERSECTFLAG Then
                valuecol = arrDefinitions(counter, 0)
                [ctype] = arrDefinitions(counter, 3)
            End If
        Next
        If valuecol <> arrDefinitions(0, 0) Then
            ' The display value goes through ApConv inside quotes when column 0 is of type C, and
            ' is formatted by SqlValue otherwise.
            If arrDefinitions(0, 3) = "C" Then
                sql = "SELECT " & valuecol & " FROM " & TableName & " WHERE " & arrDefinitions(0, 0) & " = '" & ApConv(varDisplayValue) & "'"
            Else
                sql = "SELECT " & valuecol & " FROM " & TableName & " WHERE " & arrDefinitions(0, 0) & " = " & SqlValue(varDisplayValue)
            End If
            If Len(Trim(DefWhereClause)) > 0 Then
                sql = sql & " AND " & DefWhereClause
            End If
            If objCommonDB.OpenSQL(sql, arrLookup, Nothing, False) = False Then
                MsgBox("Error in SQL Statement!" & Chr(13) & sql & Chr(13) & Err.Description, vbOKOnly)
            Else
                If IsNothing(arrLookup) = False Then
                    If [ctype] = "C" Then
                        GetBoundValue = CC(arrLookup(0, 0))
                    Else
                        GetBoundValue = NC(arrLookup(0, 0))
                    End If
                Else
                    If [ctype] = "C" Then
                        GetBoundValue = ""
                    Else
                        GetBoundValue = 0
                    End If
                End If
            End If
        End If
    End Function

    '----------------------------------------------------------------------------
    'Procedure Name : Value let/get 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property Value(Optional ByVal v_blnForceSetByFirstColumn As Boolean = False) As Object
        Get
            Dim Counter As Integer
            Dim intTotalColumns As Integer
            Dim varOrigionalValue As Object = ""
            ' The combo kind reads the combo; the text and number kinds return BoundValue, which
            ' only Value Set, the two dialogs and LostFocus update.
            Select Case intCtlType
                Case pCOMBO
                    varOrigionalValue = cboField.Value(v_blnForceSetByFirstColumn)
                    ' Text typed into an editable combo that matches no row is the value.
                    If m_blnAllowEdit And cboField.ListIndex < 0 Then varOrigionalValue = cboField.Text
                    ' When a flagged bind column is numeric (N, A or S) and the combo's value is
                    ' empty or not numeric, 0 is returned instead, so callers get a number for the
                    ' blank row or for unmatched text.
                    If v_blnForceSetByFirstColumn = False Then
                        intTotalColumns = UBound(arrDefinitions, 1)
                        For counter = 1 To intTotalColumns
                            If CC(arrDefinitions(counter, pDEFCOL2BIND)) = pINTERSECTFLAG Then
                                If InStr("N|A|S", arrDefinitions(counter, pDEFCTYPE)) > 0 And (cboField.Value(False) = "" Or (Not IsNumeric(cboField.Value(False)))) Then
                                    varOrigionalValue = 0
                                End If
                            End If
                        Next
                    End If
                Case pNUMERIC
                    varOrigionalValue = BoundValue
                Case pCHARACTER
                    varOrigionalValue = BoundValue
            End Select
            Return varOrigionalValue
        End Get
        Set(ByVal Value As Object)
            ' Combo kind: with FieldType "N" and no forcing, the value is converted to a Long, and
            ' forcing passes it as text. The number kind treats "" as 0. The text kind stores the
            ' bound value and shows its column-0 text, or clears the box for blank input.
            Select Case intCtlType
                Case pCOMBO
                    If FieldType = "N" Then
                        If Not v_blnForceSetByFirstColumn Then
                            cboField.Value(v_blnForceSetByFirstColumn) = CLng(NC(Value))
                        Else
                            cboField.Value(v_blnForceSetByFirstColumn) = CC(Value)
                        End If
                    Else
                        cboField.Value(False) = CC(Value)
                    End If
                Case pNUMERIC
                    BoundValue = IIf(CC(Value) = "", 0, Value)
                    dblField.Value = GetDisplayValue(IIf(CC(Value) = "", 0, Value))
                Case pCHARACTER
                    BoundValue = Value
                    If Len(Trim(Value)) > 0 Then
                        txtField.Text = GetDisplayValue(Value)
                    Else
                        txtField.Text = ""
                    End If
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Type letter of column 0.
    ''' </summary>
    Public ReadOnly Property ValueColType() As String
        Get
            Return arrDefinitions(0, pDEFCTYPE)
        End Get
    End Property
    Public ReadOnly Property Text() As String
        Get
            ' Text of whichever editor the current kind shows.
            Return If(intCtlType = pCOMBO, cboField.Text, If(intCtlType = pNUMERIC, dblField.Text, txtField.Text))
        End Get
    End Property
    Public Property Enabled() As Boolean
        Get
            Select Case intCtlType
                Case pCOMBO
                    Enabled = cboField.Enabled
                Case pNUMERIC
                    Enabled = dblField.Enabled
                Case pCHARACTER
                    Enabled = txtField.Enabled
            End Select
        End Get
        Set(ByVal value As Boolean)
            ' The text and number kinds hide the ellipsis when disabled, so no search can start;
            ' the tree button is disabled only while it is in use.
            Select Case intCtlType
                Case pCOMBO
                    cboField.Enabled = value
                Case pNUMERIC
                    dblField.Enabled = value
                    cmdElipse.Visible = value
                Case pCHARACTER
                    txtField.Enabled = value
                    cmdElipse.Visible = value
            End Select
            If ShowTree() = True Then
                cmdTree.Enabled = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter reads the combo, while the setter gives the menu to all three editors so it stays
    ''' in place when the kind changes.
    ''' </summary>
    Public Property ContextMenuStrip() As System.Windows.Forms.ContextMenuStrip
        Get
            Return cboField.ContextMenuStrip
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            cboField.ContextMenuStrip = value
            txtField.ContextMenuStrip = value
            dblField.ContextMenuStrip = value
        End Set
    End Property


    ''' <summary>
    ''' One ToolTip component serves all three editors.
    ''' </summary>
    Private m_objToolTips As New System.Windows.Forms.ToolTip
    '----------------------------------------------------------------------------
    'Procedure Name : ToolTip Get/Let
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property ToolTip() As String
        Get
            Dim objToolTips As System.Windows.Forms.ToolTip = m_objToolTips
            Dim strReturn As String = ""
            Select Case intCtlType
                Case pCOMBO
                    strReturn = objToolTips.GetToolTip(cboField)
                Case pNUMERIC
                    strReturn = objToolTips.GetToolTip(dblField)
                Case pCHARACTER
                    strReturn = objToolTips.GetToolTip(txtField)
            End Select
            Return strReturn
        End Get
        Set(ByVal v_strToolTip As String)
            Dim objToolTips As System.Windows.Forms.ToolTip = m_objToolTips
            ' Set on every editor so it holds whichever kind Refresh shows later.
            objToolTips.SetToolTip(cboField, v_strToolTip)
            objToolTips.SetToolTip(txtField, v_strToolTip)
            objToolTips.SetToolTip(dblField, v_strToolTip)
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : Font 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property Font() As System.Drawing.Font
        Get
            Dim varReturn As Object = Nothing
            Select Case intCtlType
                Case pCOMBO
                    varReturn = cboField.Font
                Case pNUMERIC
                    varReturn = dblField.Font
                Case pCHARACTER
                    varReturn = txtField.Font
            End Select
            Return varReturn
        End Get
        Set(ByVal value As System.Drawing.Font)
            ' Only the current editor changes, so an editor shown later by a Refresh that changes
            ' kind keeps its own font; BackColor and ForeColor below work the same way.
            Select Case intCtlType
                Case pCOMBO
                    cboField.Font = value
                Case pNUMERIC
                    dblField.Font = value
                Case pCHARACTER
                    txtField.Font = value
            End Select
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : BackColor Get/Let
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property BackColor() As Color
        Get
            Select Case intCtlType
                Case pCOMBO
                    BackColor = cboField.BackColor
                Case pNUMERIC
                    BackColor = dblField.BackColor
                Case pCHARACTER
                    BackColor = txtField.BackColor
            End Select
        End Get
        Set(ByVal value As Color)
            Select Case intCtlType
                Case pCOMBO
                    cboField.BackColor = value
                Case pNUMERIC
                    dblField.BackColor = value
                Case pCHARACTER
                    txtField.BackColor = value
            End Select
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : ForeColor Get/Let
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property ForeColor() As System.Drawing.Color
        Get
            Select Case intCtlType
                Case pCOMBO
                    ForeColor = cboField.ForeColor
                Case pNUMERIC
                    ForeColor = dblField.ForeColor
                Case pCHARACTER
                    ForeColor = txtField.ForeColor
            End Select
        End Get
        Set(ByVal value As System.Drawing.Color)
            Select Case intCtlType
                Case pCOMBO
                    cboField.ForeColor = value
                Case pNUMERIC
                    dblField.ForeColor = value
                Case pCHARACTER
                    txtField.ForeColor = value
            End Select
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : Selection properties
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Property SelText() As String
        Get
            SelText = ""
            ' Selection is exposed for the text kind only; for the other kinds the getter returns
            ' "" and the setter does nothing.
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    SelText = txtField.SelText
            End Select
        End Get
        Set(ByVal value As String)
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    txtField.SelText = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Same text-kind-only rule as SelText; the other kinds read 0, and SelLength below works the
    ''' same way.
    ''' </summary>
    Public Property SelStart() As Integer
        Get
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    SelStart = txtField.SelStart
            End Select
        End Get
        Set(ByVal value As Integer)
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    txtField.SelStart = value
            End Select
        End Set
    End Property

    Public Property SelLength() As Integer
        Get
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    SelLength = txtField.SelLength
            End Select
        End Get
        Set(ByVal value As Integer)
            Select Case intCtlType
                Case pCOMBO
                Case pNUMERIC
                Case pCHARACTER
                    txtField.SelLength = value
            End Select
        End Set
    End Property

    '----------------------------------------------------------------------------
    'Procedure Name : Change 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_Change(ByVal v_blnUniqueID As Object) Handles cboField.Change
        ' The child's argument is ignored, and the public event carries this control's UniqueID.
        RaiseEvent Change(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : Click 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_Click(ByVal v_blnUniqueID As Object) Handles cboField.Click
        RaiseEvent Click(UniqueID)
    End Sub
    '----------------------------------------------------------------------------
    'Procedure Name : ComboEdit 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_ComboEdit(ByVal v_blnUniqueID As Object) Handles cboField.ComboEdit
        RaiseEvent ComboEdit(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : DblClick
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboField.DoubleClick
        RaiseEvent DblClick(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : DropDownChange  
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_DropDownChange(ByVal v_blnUniqueID As Object) Handles cboField.DropDownChange
        ' A drop-down choice raises DropDownChange and then Change, so a handler that listens only
        ' to Change still sees it.
        RaiseEvent DropDownChange(UniqueID)
        RaiseEvent Change(UniqueID)
    End Sub
    '----------------------------------------------------------------------------
    'Procedure Name : GotFocus  
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_GotFocus(ByVal v_blnUniqueID As Object) Handles cboField.GotFocus
        RaiseEvent GotFocus(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : KeyDown/KeyPress 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_KeyDown(ByVal v_blnUniqueID As Object, ByRef e As KeyEventArgs) Handles cboField.KeyDown
        RaiseEvent KeyDown(UniqueID, e)
    End Sub
    Private Sub cboField_KeyPress(ByVal v_blnUniqueID As Object, ByRef KeyAscii As Integer) Handles cboField.KeyPress
        ' When column 0's type is N, A or S, only digits (48-57) and backspace (8) pass, and other
        ' keys become 0. Example: "a" (97) is dropped and "7" (55) passes.
        If InStr("N|A|S", arrDefinitions(0, 3)) > 0 Or CC(arrDefinitions(0, 3)) = "S" Then
            If (KeyAscii < 48 Or KeyAscii > 57) And Not KeyAscii = 8 Then
                KeyAscii = 0
            End If
        End If
        ' The host sees the key after filtering and may change it further through ByRef.
        RaiseEvent KeyPress(UniqueID, KeyAscii)
        ' Tab (9) is swallowed after the host has seen it.
        If KeyAscii = 9 Then
            KeyAscii = 0
        End If
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : MouseDown/MouseMove/MouseUp
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cboField_MouseDown(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles cboField.MouseDown
        RaiseEvent MouseDown(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub cboField_MouseMove1(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles cboField.MouseMove
        RaiseEvent MouseMove(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub cboField_MouseUp1(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles cboField.MouseUp
        RaiseEvent MouseUp(UniqueID, CInt(Button), x, y)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : ClickElipse  
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cmdElipse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdElipse.Click
        ' Opens frmSearch modally with this control's settings and the current strWhere, so the
        ' search uses the same defaults and DefWhereClause that NumRows counted.
        Dim frmSearch As New frmSearch

        With frmSearch
            ' Click reaches the host before the dialog is set up and shown.
            RaiseEvent Click(UniqueID)
            .objCommonDB = objCommonDB
            .MaxRows = MaxRows
            .intDBType = intDBType
            .WarningMsg = WarningMsg
            .NoWarningMsg = NoWarningMsg
            .arrDefinitions = arrDefinitions
            .WhereClause = strWhere
            .WildCard = WildChar
            .TableName = TableName
            .ShowDialog()
            ' An empty SelectedText means nothing was chosen, and nothing changes. Otherwise
            ' BoundValue, the description tooltip and the shown text come from the dialog, and the
            ' number kind needs SelectedText to convert with CDbl.
            If .SelectedText <> "" Then
                BoundValue = .BoundValue
                Select Case intCtlType
                    Case pCHARACTER
                        txtField.ToolTip = .SelectedDesc
                        txtField.Text = .SelectedText
                    Case pNUMERIC
                        dblField.ToolTip = .SelectedDesc
                        dblField.Value = CDbl(.SelectedText)
                End Select
                ' Raises Change and then DropDownChange, the reverse of the combo's order.
                RaiseEvent Change(UniqueID)
                RaiseEvent DropDownChange(UniqueID)
            End If
        End With
        frmSearch = Nothing

    End Sub
    Private Sub cmdElipse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdElipse.KeyDown
        RaiseEvent KeyDown(UniqueID, e)
    End Sub

    Private Sub cmdElipse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmdElipse.KeyPress
        RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : ClickTree
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub cmdTree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTree.Click
        ' Shows frmTree over the same table, definitions and DefWhereClause.
        Dim frmTree As New frmTree
        RaiseEvent Click(UniqueID)
        With frmTree
            .objCommonDB = objCommonDB
            .TableName = TableName
            .DefWhereClause = DefWhereClause
            .arrDefinitions = arrDefinitions
            .intDBType = intDBType
            .ShowDialog()
            If .ItemSelected = True Then
                ' NumRows is run again instead of reading intCtlType, and this also rebuilds
                ' strWhere. Above MaxRows the value goes to BoundValue and the shown editor;
                ' otherwise it is set on the combo.
                If NumRows() > MaxRows Then
                    BoundValue = .Value
                    Select Case intCtlType
                        Case pCHARACTER
                            txtField.Text = .Value
                        Case pNUMERIC
                            dblField.Value = CDbl(.Value)
                    End Select
                Else
                    cboField.Value(False) = .Value
                End If
                RaiseEvent Change(UniqueID)
                RaiseEvent DropDownChange(UniqueID)
            End If
        End With

    End Sub

    Private Sub cmdTree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdTree.KeyDown
        RaiseEvent KeyDown(UniqueID, e)
    End Sub

    Private Sub cmdTree_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmdTree.KeyPress
        RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))
    End Sub
    Private Sub dblField_Click(ByVal v_blnUniqueID As Object) Handles dblField.Click
        RaiseEvent Click(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : DoubleClick 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub dblField_DblClick(ByVal v_blnUniqueID As Object) Handles dblField.DblClick
        RaiseEvent DblClick(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : GotFocus  
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub dblField_GotFocus(ByVal v_blnUniqueID As Object) Handles dblField.GotFocus
        RaiseEvent GotFocus(UniqueID)
    End Sub
    Private Sub dblField_KeyDown(ByVal v_blnUniqueID As Object, ByRef e As KeyEventArgs) Handles dblField.KeyDown
        RaiseEvent KeyDown(UniqueID, e)
        ' Delete changes the text without a KeyPress, so Change is raised here for it.
        If e.KeyCode = Keys.Delete Then
            RaiseEvent Change(UniqueID)
        End If
    End Sub
    Private Sub dblField_KeyPress(ByVal v_blnUniqueID As Object, ByRef KeyAscii As Integer) Handles dblField.KeyPress
        RaiseEvent KeyPress(UniqueID, KeyAscii)
        ' Every key press other than tab raises Change, including a key the host has set to 0.
        If KeyAscii <> 9 Then
            RaiseEvent Change(UniqueID)
        End If
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : LostFocus 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub dblField_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblField.LostFocus
        ' Leaving the number box derives BoundValue again from the shown number through
        ' GetBoundValue.
        BoundValue = GetBoundValue(dblField.Value)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : MouseDown/MouseMove/MouseUp
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub dblField_MouseDown(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles dblField.MouseDown
        RaiseEvent MouseDown(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub dblField_MouseMove(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles dblField.MouseMove
        RaiseEvent MouseMove(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub dblField_MouseUp(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles dblField.MouseUp
        RaiseEvent MouseUp(UniqueID, CInt(Button), x, y)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : Click 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_Click(ByVal v_blnUniqueID As Object) Handles txtField.Click
        RaiseEvent Click(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : DoubleClick 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_DblClick(ByVal v_blnUniqueID As Object) Handles txtField.DblClick
        RaiseEvent DblClick(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : GotFocus 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_GotFocus(ByVal v_blnUniqueID As Object) Handles txtField.GotFocus
        RaiseEvent GotFocus(UniqueID)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : KeyDown/KeyPress 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_KeyDown(ByVal v_blnUniqueID As Object, ByRef e As KeyEventArgs) Handles txtField.KeyDown
        RaiseEvent KeyDown(UniqueID, e)
        If e.KeyCode = Keys.Delete Then
            RaiseEvent Change(UniqueID)
        End If
    End Sub
    Private Sub txtField_KeyPress(ByVal v_blnUniqueID As Object, ByRef KeyAscii As Integer) Handles txtField.KeyPress
        ' Same digit-and-backspace filter as the combo.
        If InStr("N|A|S", arrDefinitions(0, 3)) > 0 Then
            If (KeyAscii < 48 Or KeyAscii > 57) And Not KeyAscii = 8 Then
                KeyAscii = 0
            End If
        End If
        ' With column 0's upper-case flag (index 6) set to "Y", a-z (97-122) become A-Z by
        ' subtracting 32, so "b" (98) becomes "B" (66).
        If KeyAscii >= 97 And KeyAscii <= 122 Then
            If CC(arrDefinitions(0, 6)) = "Y" Then
                KeyAscii = KeyAscii - 32
            End If
        End If
        RaiseEvent KeyPress(UniqueID, KeyAscii)
        If KeyAscii <> 9 Then
            RaiseEvent Change(UniqueID)
        End If
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : LostFocus 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_LostFocus(ByVal UniqueID As Object) Handles txtField.LostFocus
        ' Typed text is converted back to a bound value on leaving; when a separate bind column
        ' exists, text that matches no row gives "" or 0.
        BoundValue = GetBoundValue(txtField.Text)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : Mouse functions
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub txtField_MouseDown(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtField.MouseDown
        RaiseEvent MouseDown(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub txtField_MouseMove(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtField.MouseMove
        RaiseEvent MouseMove(UniqueID, CInt(Button), x, y)
    End Sub
    Private Sub txtField_MouseUp(ByVal v_blnUniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single) Handles txtField.MouseUp
        RaiseEvent MouseUp(UniqueID, CInt(Button), x, y)
    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : Unload
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Public Sub Unload()

        ' Disposes each of the five child controls one by one.
        cboField.Dispose()
        cmdElipse.Dispose()
        cmdTree.Dispose()
        dblField.Dispose()
        txtField.Dispose()

    End Sub

    '----------------------------------------------------------------------------
    'Procedure Name : ctlLookup_Disposed 
    'Last Modified  : 7/97
    '----------------------------------------------------------------------------
    Private Sub ctlLookup_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Make colors transparent when displaying
        Dim BMP As System.Drawing.Bitmap
        ' Magenta pixels in both button images are made transparent; both images must be Bitmaps
        ' assigned by the designer for the CType conversions to succeed.
        BMP = CType(Me.cmdTree.Image, System.Drawing.Bitmap)
        BMP.MakeTransparent(System.Drawing.Color.Magenta)
        Me.cmdTree.Image = BMP
        BMP = CType(Me.cmdElipse.Image, System.Drawing.Bitmap)
        BMP.MakeTransparent(System.Drawing.Color.Magenta)
        Me.cmdElipse.Image = BMP

        ' All editors share the top-left corner, since only one is visible at a time, and Resize
        ' places the buttons.
        cmdElipse.Top = 0
        cmdTree.Top = 0
        txtField.Top = 0
        txtField.Left = 0
        dblField.Top = 0
        dblField.Left = 0
        cboField.Top = 0
        cboField.Left = 0
        FocusSelect = True
        '8/12/97 
        MaxRows = 200

        WarningMsg = ""
        DefWhereClause = ""
        NoWarningMsg = False

        ComboData = Nothing
        ' Assigning through the property also sets the combo to a drop-down list.
        AllowEdit = False


        UDFLookup = False
    End Sub

    ''' <summary>
    ''' Lays out from right to left. The tree button sits at the right edge when ShowTree is True,
    ''' the ellipsis sits to its left, and the text and number boxes fill the rest unless no width
    ''' would remain. The combo spans everything but the tree. Example: width 300 with 20-wide
    ''' buttons puts the tree at 280 and the ellipsis at 260, makes the boxes 260 wide and the combo
    ''' 280.
    ''' </summary>
    Private Sub ctlLookup_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim intTreeWidth As Integer = 0
        If ShowTree() = True Then
            intTreeWidth = cmdTree.Width
            cmdTree.Left = Me.Width - cmdTree.Width
        End If

        If Me.Width - cmdElipse.Width - intTreeWidth > 0 Then
            txtField.Width = Me.Width - cmdElipse.Width - intTreeWidth
            dblField.Width = Me.Width - cmdElipse.Width - intTreeWidth
            cmdElipse.Left = Me.Width - cmdElipse.Width - intTreeWidth
        End If
        cboField.Width = Me.Width - intTreeWidth

        ' Every child takes the full height of the control.
        txtField.Height = Me.Height
        dblField.Height = Me.Height
        cboField.Height = Me.Height
        cmdElipse.Height = Me.Height
        cmdTree.Height = Me.Height

    End Sub

    ''' <summary>
    ''' Public entry to the same layout; Refresh calls it after changing which editors are visible.
    ''' </summary>
    Public Sub ResizeLookup()
        ctlLookup_Resize(Me, New System.EventArgs)
    End Sub
End Class
