' Implements a lookup form that lists rows from one table in a ListView and hands the chosen row
' back to the caller through SelectedText, SelectedDesc and BoundValue. Before the form loads, the
' caller fills arrDefinitions, TableName, intDBType and objCommonDB. On load, SetupGrid builds the
' grid columns, the select list, the sort model and the per-field search slots. FillGrid then
' queries the table. Typed search text is stored per field in arrSearch, and FilterReference turns
' those entries into a WHERE fragment for FillGrid. Clicking a column header rebuilds the sort and
' queries again.
Imports System.Linq
Imports System.Windows.Forms.ListViewItem
Imports System
Imports CommonDBLayer

Public Class frmSearch
    '------------------------------------------------------------------------------
    ' Properties
    '------------------------------------------------------------------------------
    Public objCommonDB As clsCommonDBLayer
    ''' <summary>
    ''' Row limit. When the count query finds more rows than this, the limit is passed to
    ''' objCommonDB.MaxRecords, and on Access it also becomes a TOP clause.
    ''' </summary>
    Public MaxRows As Long
    Public SelectedText As String
    Public SelectedDesc As String
    Public TableName As String
    ''' <summary>
    ''' Shown in a message box when rows are truncated; when it is empty, the form caption shows "n
    ''' of m" instead.
    ''' </summary>
    Public WarningMsg As String
    Public NoWarningMsg As Boolean = False
    ''' <summary>
    ''' Receives the Tag of the picked item, which FillGrid sets to the text of the first column
    ''' flagged "Y" for binding.
    ''' </summary>
    Public BoundValue As Object
    ''' <summary>
    ''' Fixed filter that FillGrid always applies. When search criteria are added, "AND ..." is
    ''' appended straight after it, so it must already carry its own "WHERE " and a trailing space.
    ''' </summary>
    Public WhereClause As String = ""
    Public WildCard As String = "%"
    '------------------------------------------------------------------------------
    ' Private Variables
    '------------------------------------------------------------------------------
    Dim strActivity As String
    Dim strColumns As String
    Dim m_strOrderBy As String

    '------------------------------------------------------------------------------
    ' For arrDefinitions
    '------------------------------------------------------------------------------
    Const pDEFCNAME = 0
    Const pDEFCSIZE = 1
    Const pDEFSLABEL = 2
    Const pDEFCTYPE = 3
    Const pDEFENCRYPT = 4
    Const pDEFCOL2BIND = 5
    Const pDEFCUCASE = 6
    Const pDEFDEFAULT = 7
    Const pDEFORDER = 8
    Const pDEFCUSTOMFORMAT = 9
    Public arrDefinitions As Object

    '------------------------------------------------------------------------------
    ' For arrSort
    '------------------------------------------------------------------------------
    Const pSORTFIELDNAME = 0
    Const pSORTORDER = 1
    Const pSORTSLABEL = 2
    Dim arrSort As Object

    '------------------------------------------------------------------------------
    ' For Database Type
    '------------------------------------------------------------------------------
    Const pACCESS As Integer = 0
    Const pSQLSERVER As Integer = 2
    Const pORACLE As Integer = 1
    Public intDBType As Integer

    '------------------------------------------------------------------------------
    ' For AttriutesArray
    '------------------------------------------------------------------------------
    Const pSRCHFIELDNAME = 0
    Const pSRCHTEXT = 1
    Dim arrSearch As Object

    '------------------------------------------------------------------------------
    ' For Row Info
    '------------------------------------------------------------------------------
    Dim intCurrRow As Integer
    Dim bolModifyRow As Boolean

    Private Sub FilterReference(ByVal bolForceSearch As Boolean)
        Dim intRowPtr As Integer
        Dim intCols As Integer
        Dim intCount As Integer
        Dim strWildCard As String
        Dim wClause As String
        strWildCard = "%"

        wClause = ""

        ' Only criteria that pass ValidRefText are added. An invalid entry shows its own message
        ' and is simply left out of the clause, so the remaining fields still filter.
        intCols = UBound(arrSearch, 1)
        For intCount = 0 To intCols
            intRowPtr = CommonLookup.FindPropRow(arrSearch(intCount, pSRCHFIELDNAME), arrDefinitions)
            If Utility.CleanString(arrSearch(intCount, pSRCHTEXT)) <> "//" And Trim(arrSearch(intCount, pSRCHTEXT)) <> "" Then
                If ValidRefText(arrSearch(intCount, pSRCHFIELDNAME), arrSearch(intCount, pSRCHTEXT)) Then
                    If arrDefinitions(intRowPtr, pDEFCTYPE) = "D" Then
                        wClause = wClause & arrSearch(intCount, pSRCHFIELDNAME) & " = " & SQLFieldType(arrSearch(intCount, pSRCHTEXT), arrSearch(intCount, pSRCHFIELDNAME), intDBType) & " AND "
                    Else
                        If optLike.Checked Then
                            ' LIKE matches are prefix matches. The value is passed unquoted so the
                            ' "%" can be appended inside the literal, e.g. NAME Like 'SMI%'.
                            wClause = wClause & arrSearch(intCount, pSRCHFIELDNAME) & " Like '" & SQLFieldType(arrSearch(intCount, pSRCHTEXT), arrSearch(intCount, pSRCHFIELDNAME), intDBType, True) & strWildCard & "' AND "
                        Else
                            If arrDefinitions(intRowPtr, pDEFCTYPE) = "C" Or arrDefinitions(intRowPtr, pDEFCTYPE) = "M" Then
                                wClause = wClause & arrSearch(intCount, pSRCHFIELDNAME) & " = '" & SQLFieldType(arrSearch(intCount, pSRCHTEXT), arrSearch(intCount, pSRCHFIELDNAME), intDBType, True) & "' AND "
                            Else
                                wClause = wClause & arrSearch(intCount, pSRCHFIELDNAME) & " = " & SQLFieldType(arrSearch(intCount, pSRCHTEXT), arrSearch(intCount, pSRCHFIELDNAME), intDBType) & " AND "
                            End If
                        End If
                    End If
                End If
            End If
        Next intCount
        ' With bolForceSearch set, such as after a column click, the query runs even with no
        ' criteria and shows every row allowed by WhereClause.
        If wClause <> "" Or bolForceSearch Then
            ' Removes the trailing " AND " (5 characters). For example, "NAME Like 'A%' AND CODE =
            ' 5 AND " becomes "NAME Like 'A%' AND CODE = 5".
            If wClause <> "" Then wClause = Microsoft.VisualBasic.Left(wClause, Len(wClause) - 5)
            ' Repopulate the Grid with All Records
            If Not FillGrid(, wClause) Then
                MsgBox("No records retrieved based on the current search criteria!", vbOKOnly + vbExclamation, "Search Error")
            End If
            intCurrRow = 0
        Else
            MsgBox("Nothing to Search!", vbOKOnly + vbExclamation, "Search Error")
        End If
    End Sub

    Public Function SQLFieldType(ByVal varText As Object, ByVal strField As String, intDBType As Integer, Optional bolNoPharen As Boolean = False) As String
        Dim bolEncrypt As Boolean
        Dim intRowPtr As Integer
        Dim strRetText As String = ""
        intRowPtr = CommonLookup.FindPropRow(strField, arrDefinitions)

        ' CommonLookup.CheckEncrypt receives bolEncrypt along with the value, and its result
        ' decides quoting below. Single quotes are then doubled so the text stays a valid literal,
        ' e.g. O'NEIL becomes O''NEIL.
        varText = CommonLookup.CheckEncrypt(strField, Trim(varText), bolEncrypt, arrDefinitions)
        varText = Replace(varText, "'", "''")

        Select Case arrDefinitions(intRowPtr, pDEFCTYPE)
            Case "C", "M"
                ' bolNoPharen leaves the quotes off so the caller can wrap the value itself, as
                ' FilterReference does for LIKE and for exact text matches.
                If bolNoPharen Then
                    strRetText = varText
                Else
                    strRetText = "'" & varText & "'"
                End If
            Case "D"
                If bolEncrypt Then
                    strRetText = "'" & varText & "'"
                Else
                    ' intDBType 1 is Oracle, 0 is Access, 3 is MySQL, and every other value is
                    ' treated as SQL Server.
                    Select Case intDBType
                        Case pORACLE
                            strRetText = Utility.ORADate(varText, Nothing)
                        Case pACCESS
                            strRetText = Utility.AccessDate(varText, Nothing)
                        Case pMYSQL
                            strRetText = Utility.SQLDate(intDBType, varText, Nothing)
                        Case Else
                            strRetText = Utility.SQLServerDate(varText, Nothing)
                    End Select
                End If
            Case "N", "S", "A"
                ' Numeric types are emitted bare unless the stored value is encrypted, in which
                ' case it is quoted as text. A type outside the listed ones falls through and
                ' returns an empty string.
                If Not bolEncrypt Or bolNoPharen Then
                    strRetText = varText
                Else
                    strRetText = "'" & varText & "'"
                End If
        End Select
        SQLFieldType = strRetText
    End Function

    Private Function ValidRefText(ByVal strField As String, ByRef varText As Object) As Boolean
        Dim h, x As Integer
        Dim decValue As Decimal
        Dim outText As String
        Dim ok As Boolean = True
        'Find Property Row
        x = CommonLookup.FindPropRow(strField, arrDefinitions)

        outText = arrDefinitions(x, pDEFSLABEL)

        ok = True

        Select Case arrDefinitions(x, pDEFCTYPE)
            ' Text that Utility.CleanString reduces to "//" is treated as no date and passes
            ' without checks.
            Case "D"    ' Make 2 or 4 digit year entry allowed
                If Utility.CleanString(varText) <> "//" Then
                    If Not IsDate(varText) Then
                        MsgBox("Please Enter a Valid Date!", vbOKOnly + vbExclamation, "Validation Error")
                        GoTo NoRec
                    Else
                        If Len(Trim(Microsoft.VisualBasic.Mid(varText, 7, 4))) <> 4 Then
                            If Len(Trim(Microsoft.VisualBasic.Mid(varText, 7, 4))) <> 2 Then
                                MsgBox("Please Enter a Two or Four Digit Year!", vbOKOnly + vbExclamation, "Validation Error")
                                GoTo NoRec
                            Else
                                ' Expands a two-digit year using the century from Year(). For
                                ' example, "01/02/23" keeps "01/02/", then takes "20" from 2023
                                ' and appends "23", giving "01/02/2023". varText is ByRef, but the
                                ' caller passes an array element.
                                varText = Microsoft.VisualBasic.Left(varText, 6) & CStr(Microsoft.VisualBasic.Left(Year(varText), 2)) & Trim(Microsoft.VisualBasic.Mid(varText, 7, 4))
                            End If
                        End If
                    End If
                End If
            Case "N", "S", "A"    ' Exact matches are compared as unquoted numbers
                ' Only exact matches are parsed. The invariant culture with a sign and a decimal
                ' point is accepted, so "-12.5" passes while "1,000" and "1e3" are rejected.
                If optExact.Checked Then
                    If Not Decimal.TryParse(Trim(CStr(varText)), Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, decValue) Then
                        MsgBox("Please Enter a Valid Number!", vbOKOnly + vbExclamation, "Validation Error")
                        GoTo NoRec
                    End If
                End If
        End Select

        GoTo RecFound

NoRec:
        ok = False
RecFound:
        ValidRefText = ok
    End Function

    Private Sub cboSearch_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        Dim intRowPtr As Integer
        ' Switching fields clears the box and its mask first, then restores that field's saved
        ' text from arrSearch. This way each field keeps its own entry.
        txtSearch.Text = ""
        txtSearch.Mask = ""
        txtSearch.MaxLength = 0
        intRowPtr = CommonLookup.FindPropRow(arrSearch(cboSearch.SelectedIndex, pSRCHFIELDNAME), arrDefinitions)
        If arrDefinitions(intRowPtr, pDEFCTYPE) = "D" Then
            ' Type "N" and "S" fields get a 12-position mask. Type "A" fields get none.
            txtSearch.Mask = "%%/%%/%%%%"
        ElseIf arrDefinitions(intRowPtr, pDEFCTYPE) = "N" Or arrDefinitions(intRowPtr, pDEFCTYPE) = "S" Then
            txtSearch.Mask = "############"
        End If

        txtSearch.Text = arrSearch(cboSearch.SelectedIndex, pSRCHTEXT)
        lblDescript.Text = "Type in " & cboSearch.Text
        ' Character fields default to LIKE matching; every other type defaults to exact matching.
        If arrDefinitions(intRowPtr, pDEFCTYPE) = "C" Then
            optLike.Checked = True
        Else
            optExact.Checked = True
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ' Prepares Application to Search
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        ' Saves the current box text into arrSearch before filtering, since FilterReference reads
        ' only arrSearch.
        txtSearch_LostFocus(0)

        FilterReference(False)

    End Sub
    ''' <summary>
    ''' Returns True if any item is selected and passes the first selected item back in r_lstItem.
    ''' With v_blnDeselect set, the scan continues and clears every later selection so only the
    ''' first one stays selected.
    ''' </summary>
    Private Function IsSelected(ByRef r_lstView As System.Windows.Forms.ListView, Optional ByRef r_lstItem As System.Windows.Forms.ListViewItem = Nothing, _
        Optional ByVal v_blnDeselect As Boolean = False) As Boolean

        Dim X           As Integer
        Dim intListIndex As Integer
        Dim blnHasBeenSet As Boolean
        Dim l_lstView As ListView

        blnHasBeenSet = False
        l_lstView = r_lstView

        With l_lstView
            For X = 0 To .Items.Count - 1
                If .Items(X).Selected Then
                    If Not blnHasBeenSet Then
                        intListIndex = X
                        r_lstItem = .Items(X)
                        .Items(X).Selected = True
                        blnHasBeenSet = True
                        If Not v_blnDeselect Then Exit For
                    Else
                        .Items(X).Selected = False
                    End If
                End If
            Next
        End With
        l_lstView = Nothing
        IsSelected = blnHasBeenSet
    End Function

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim intListIndex As Integer
        Dim intSubItem As Integer
        Dim intSubItems As Integer
        Dim intCount As Integer
        Dim l_lstItem As ListViewItem = Nothing
        If IsSelected(grdReference, l_lstItem) Then
            intListIndex = 0
            For intCount = 0 To UBound(arrDefinitions, 1)
                ' Finds the bind column index, but BoundValue below comes from the item's Tag,
                ' which FillGrid already set from that column.
                If Utility.CC(arrDefinitions(intCount, pDEFCOL2BIND)) = "Y" Then
                    intListIndex = intCount
                    Exit For
                End If
            Next intCount

            ' Store Selected Bound Value
            BoundValue = l_lstItem.Tag
            SelectedText = l_lstItem.Text
            SelectedDesc = ""
            intSubItems = l_lstItem.SubItems.Count
            If intSubItems > 0 Then
                ' Subitem 0 is the item's own text, so the description joins subitems from 1 with
                ' ", ". For example, "Smith, NY, " trimmed by 2 becomes "Smith, NY".
                For intSubItem = 1 To intSubItems - 1
                    SelectedDesc = SelectedDesc & l_lstItem.SubItems(intSubItem).Text & ", "
                Next intSubItem
                If Len(Trim(SelectedDesc)) > 0 Then
                    SelectedDesc = Microsoft.VisualBasic.Left(SelectedDesc, Len(SelectedDesc) - 2)
                End If
            End If
            ' Deactivate Window
            Me.Close()
        End If
    End Sub

    Private Sub frmSearch_Load(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles MyBase.Load

        ' "LOAD" keeps FillGrid from moving focus to the grid while the form is still being built.
        strActivity = "LOAD"

        ' Cleared so that closing without a selection leaves SelectedText empty.
        SelectedText = ""
        ' Load Reference Grid
        If SetupGrid() Then FillGrid()
        ' The mask and match option follow the first definition, which matches the select list's
        ' initial index of 0.
        If arrDefinitions(0, pDEFCTYPE) = "D" Then
            txtSearch.Mask = "%%/%%/%%%%"
        End If

        If arrDefinitions(0, pDEFCTYPE) = "C" Then
            optLike.Checked = True
        Else
            optExact.Checked = True
        End If

        intCurrRow = 0
        bolModifyRow = False
        strActivity = "NOACT"

        frmSearch_Resize(sender, e)
    End Sub
    Public Sub ReOrderGrid(ByVal intLeadingSort As Integer)

        ' ReOrderSort is given arrSort by reference, so the rebuilt sort is in place before the
        ' forced, unfiltered FillGrid run.
        ReOrderSort(arrSort, intLeadingSort, True)
        FilterReference(True)
    End Sub

    Private Sub ReOrderSort(ByRef arrSort As Object, ByVal intLeadingSort As Integer, ByVal bolReference As Boolean)
        Dim strArray(2) As Object

        ' Set Leading Field to first row of sort array

        If arrSort(0, 0) = arrDefinitions(intLeadingSort, pDEFCNAME) Then
            ' Leading row was the same some just reverse and return
            If arrSort(1, 0) = "ASC" Then
                arrSort(1, 0) = "DESC"
            ElseIf arrSort(1, 0) = "DESC" Then
                arrSort(1, 0) = "ASC"
            End If
            Exit Sub
        Else
            ' Leading row is different. So reset sort to be 1 row
            ReDim arrSort(2, 0)
            arrSort(0, 0) = arrDefinitions(intLeadingSort, pDEFCNAME)
            arrSort(1, 0) = "ASC"
            arrSort(2, 0) = arrDefinitions(intLeadingSort, pDEFSLABEL)
        End If
    End Sub

    Public Function SetupGrid() As Boolean
        Dim strColumnString As String
        Dim intColumns As Integer
        Dim intCount As Integer
        Dim intColLen As Integer
        Dim intAlign As HorizontalAlignment
        Dim intSubItemNo As Integer
        Dim bolOK As Boolean
        bolOK = True
        strColumns = ""
        m_strOrderBy = ""

        ' Reset Reference Grid
        intColumns = UBound(arrDefinitions, 1)
        ' One search slot per definition row, with the field name and the typed text.
        ReDim arrSearch(intColumns, 1)
        cboSearch.Items.Clear()
        grdReference.Columns.Clear()
        
        For intCount = 0 To intColumns
            intSubItemNo = 1
            With grdReference
                ' Column Length
                intColLen = 67
                If Utility.NC(arrDefinitions(intCount, pDEFCSIZE)) > 0 Then
                    intColLen = arrDefinitions(intCount, pDEFCSIZE)
                Else
                    ' A definition with no positive size gets a 1-pixel column, which keeps it in
                    ' the grid but practically out of view.
                    intColLen = 1
                End If

                ' Set Column Alignment
                If Utility.CC(arrDefinitions(intCount, pDEFCTYPE)) = "C" Or Utility.CC(arrDefinitions(intCount, pDEFCTYPE)) = "M" Then
                    intAlign = HorizontalAlignment.Left
                Else
                    intAlign = HorizontalAlignment.Right
                End If

                ' Add Column to Reference Grid

                'SET: BASIC 1
                .Columns.Add(arrDefinitions(intCount, pDEFSLABEL), intColLen, intAlign)


                ' Create Columns String for Search
                If arrDefinitions(intCount, pDEFCTYPE) = "D" Then
                    ' Dates are selected as MM/DD/YYYY text formatted by the database, so the grid
                    ' shows the same format the search mask accepts.
                    Select Case intDBType
                        Case pORACLE
                            strColumns = strColumns & "TO_CHAR(" & arrDefinitions(intCount, pDEFCNAME) & ",'MM/DD/YYYY'), "
                        Case pACCESS
                            strColumns = strColumns & "Format(" & arrDefinitions(intCount, pDEFCNAME) & ",'MM/DD/YYYY'), "
                        Case pMYSQL
                            strColumns = strColumns & "DATE_FORMAT(" & arrDefinitions(intCount, pDEFCNAME) & ",'%m/%d/%Y'), "
                        Case Else
                            strColumns = strColumns & "Convert(char(10)," & arrDefinitions(intCount, pDEFCNAME) & ",101), "
                    End Select
                Else
                    strColumns = strColumns & arrDefinitions(intCount, pDEFCNAME) & ", "
                End If

                If arrDefinitions(intCount, pDEFORDER) = "Y" Then m_strOrderBy = m_strOrderBy & arrDefinitions(intCount, pDEFCNAME) & ", "

                ' Add Rows to Sort Model
                If intCount > 0 Then
                    ' The initial sort holds every column ascending, in definition order.
                    ReDim Preserve arrSort(2, intCount)
                Else
                    ReDim arrSort(2, intCount)
                End If
                arrSort(0, intCount) = arrDefinitions(intCount, pDEFCNAME)
                arrSort(1, intCount) = "ASC"
                arrSort(2, intCount) = arrDefinitions(intCount, pDEFSLABEL)

            End With

            ' Add to Combo Box
            cboSearch.Items.Add(arrDefinitions(intCount, pDEFSLABEL))
            arrSearch(intCount, pSRCHFIELDNAME) = arrDefinitions(intCount, pDEFCNAME)
            arrSearch(intCount, pSRCHTEXT) = ""

        Next intCount

        ' Set Range with No UNUSED Text
        cboSearch.SelectedIndex = 0
        ' Removes the trailing ", " from the column list and the order list.
        If strColumns <> "" Then strColumns = Microsoft.VisualBasic.Left(strColumns, Len(strColumns) - 2)
        If m_strOrderBy <> "" Then m_strOrderBy = Microsoft.VisualBasic.Left(m_strOrderBy, Len(m_strOrderBy) - 2)

        SetupGrid = bolOK

    End Function

    Public Function FillGrid(Optional ByVal strSaveSysRowID As String = "", Optional ByVal strWhere As String = "") As Boolean
        Dim arrData As Object = Nothing
        Dim arrColHeaders As Object = Nothing
        Dim bolOK As Boolean
        Dim intSysRowIDCol As Integer
        Dim intCol As Integer
        Dim intCols As Integer
        Dim intRows As Integer
        Dim intRow As Integer
        Dim intRowPtr As Integer
        Dim strSortString As String
        Dim strSQL As String
        Dim varColVal As Object
        Dim strData As Object
        Dim item As ListViewItem = Nothing
        Dim itemSub As ListViewItem.ListViewSubItem

        bolOK = True

        'SET: BASIC 2
        If Len(Trim(strWhere)) > 0 Then
            If strWhere <> "" Then
                If WhereClause = "" Then
                    ' Only criteria: a WHERE is added. WhereClause plus criteria: for example,
                    ' "WHERE ACTIVE = 1 " + "NAME Like 'A%'" gives "WHERE ACTIVE = 1 AND NAME Like
                    ' 'A%' ".
                    strWhere = "WHERE " & strWhere & " "
                Else
                    strWhere = WhereClause & "AND " & strWhere & " "
                End If
            End If
        Else
            strWhere = WhereClause
        End If

        strSortString = ""

        intCols = UBound(arrSort, 2)

        If intCols >= 0 Then
            strSortString = "ORDER BY "
            For intCol = 0 To intCols
                ' A field is skipped when its name already appears anywhere in the ORDER BY text.
                ' This is a substring test, so a name contained in an earlier name is also
                ' skipped.
                If InStr(strSortString, arrSort(0, intCol)) = 0 Then
                    strSortString = strSortString & arrSort(0, intCol) & " " & arrSort(1, intCol) & ", "
                End If
            Next intCol
            strSortString = Microsoft.VisualBasic.Left(strSortString, Len(strSortString) - 2)
        End If

        ' Counts the matching rows first so the truncation warning and the row limit can be
        ' decided before the real query.
        strSQL = "SELECT Count(*) FROM " & TableName & " " & strWhere

        If Not objCommonDB.OpenSQL(strSQL, arrData, Nothing, False) Then
            Return False
        End If

        ' If MaxRows is zero or the max rows returned is greater than MaxRows... display the first "MaxRows" only
        If arrData(0, 0) > MaxRows Then
            If Not NoWarningMsg Then
                If Len(WarningMsg) <= 0 Then
                    Me.Text = "Search:  " & MaxRows & " of " & arrData(0, 0) & " Retrieved!"
                Else
                    MsgBox(WarningMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                End If
            End If
            objCommonDB.MaxRecords = MaxRows
            Select Case intDBType
                ' Access also gets a TOP clause; for the other databases only
                ' objCommonDB.MaxRecords limits the rows.
                Case Is = pACCESS
                    strSQL = "SELECT "
                    If MaxRows > 0 Then
                        strSQL = strSQL & "TOP " & MaxRows & " "
                    End If
                    strSQL = strSQL & strColumns & " FROM " & TableName & " " & strWhere & " " & strSortString
                Case Else
                    strSQL = "SELECT " & strColumns & " FROM " & TableName & " " & strWhere & " " & strSortString
            End Select
        Else
            strSQL = "SELECT " & strColumns & " FROM " & TableName & " " & strWhere & " " & strSortString
        End If

        If Not objCommonDB.OpenSQL(strSQL, arrData, arrColHeaders, False) Then
            ' The limit is reset on both the success and failure paths so that later queries
            ' through the shared objCommonDB are not capped.
            objCommonDB.MaxRecords = 0
            Return False
        End If

        objCommonDB.MaxRecords = 0

        If Not IsNothing(arrData) Then

            intSysRowIDCol = 0
            intCols = UBound(arrDefinitions, 1)
            For intCol = 0 To intCols
                ' The Tag column defaults to 0 when no definition is flagged "Y".
                If Utility.CC(arrDefinitions(intCol, pDEFCOL2BIND)) = "Y" Then
                    intSysRowIDCol = intCol
                    Exit For
                End If
            Next intCol

            With grdReference
                intRowPtr = 1
                intCols = UBound(arrData, 1)
                intRows = UBound(arrData, 2)

                ' Feed Data to Grid and Fill SysRowID (1st Column Array) for each record found
                ' Clear Grid
                .Items.Clear()
                ' Sorting is turned off so the list keeps the ORDER BY order from the database.
                .Sorting = SortOrder.None

                For intRow = 0 To intCols
                    ' Each value is passed through CommonLookup.CheckDecrypt with its column
                    ' header from arrColHeaders before it is shown. The loop takes arrData's first
                    ' dimension as list items and second-dimension indexes from 1 as subitems.
                    strData = CommonLookup.CheckDecrypt(arrColHeaders(0, 0), Utility.CC(arrData(intRow, 0)), arrDefinitions)
                    item = .Items.Add(strData)

                    If intSysRowIDCol = 0 Then item.Tag = strData

                    For intCol = 1 To intRows
                        strData = CommonLookup.CheckDecrypt(arrColHeaders(intCol, 0), Utility.CC(arrData(intRow, intCol)), arrDefinitions)

                        itemSub = item.SubItems.Add("")
                        itemSub.Text = strData

                        If intSysRowIDCol = intCol Then item.Tag = strData

                    Next intCol
                Next intRow

                If strActivity <> "LOAD" And .Enabled Then .Focus()

            End With
        Else
            Return False
        End If
        Return bolOK

    End Function

    Private Sub grdReference_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdReference.DoubleClick
        cmdSelect_Click(sender, e)
    End Sub

    Private Sub grdReference_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdReference.MouseDown

    End Sub

    Private Sub txtSearch_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer) Handles txtSearch.KeyPress
        Dim intRowPtr As Integer
        ' Lowercase a–z (97–122) becomes uppercase by subtracting 32 when the current field is
        ' flagged for uppercase, e.g. "a" (97) becomes "A" (65).
        If 97 <= KeyAscii And KeyAscii <= 122 Then
            intRowPtr = CommonLookup.FindPropRow(arrSearch(cboSearch.SelectedIndex, pSRCHFIELDNAME), arrDefinitions)
            If arrDefinitions(intRowPtr, pDEFCUCASE) = "Y" Then
                KeyAscii = KeyAscii - 32
            End If
        End If
    End Sub

    Private Sub txtSearch_LostFocus(ByVal UniqueID As Object) Handles txtSearch.LostFocus
        arrSearch(cboSearch.SelectedIndex, pSRCHTEXT) = Trim(txtSearch.Text)
    End Sub

    Private Sub frmSearch_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim ly_FormBorder As Long
        Dim ly_BottomBorder As Long

        ' Falls back to a 7-pixel side border and a 25-pixel bottom border when GetBorders fails.
        If Not GetBorders(Me, ly_FormBorder, ly_BottomBorder) Then
            ly_FormBorder = 7
            ly_BottomBorder = 25
        End If

        '   Move buttom so that its centered under the grid
        cmdSelect.SetBounds(Utility.Max((Utility.Divz(Me.Width, 2, 0) - ly_FormBorder) - cmdSelect.Width - 10, 0), Me.Height - cmdSelect.Height - 10 - ly_BottomBorder, _
                            cmdSelect.Width, cmdSelect.Height)
        cmdCancel.SetBounds(Utility.Max((Utility.Divz(Me.Width, 2, 0) - ly_FormBorder) + 10, 0), cmdSelect.Top, cmdCancel.Width, cmdCancel.Height)

        ' move Grid
        grdReference.SetBounds(4, 71, Utility.Max(Me.Width - (ly_FormBorder * 2) - (grdReference.Left * 2), 0), Utility.Max((cmdSelect.Top - grdReference.Top) - 10, 0))

    End Sub


    Private Sub grdReference_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles grdReference.ColumnClick
        ' The column index doubles as the arrDefinitions row, because SetupGrid adds grid columns
        ' in definition order.
        ReOrderGrid(e.Column)

    End Sub
End Class
