' Builds a search panel at run time from a two-dimensional array, one row per searchable field,
' and turns the user's input back into search criteria in that same array. Callers assign
' arrSearch and call ShowSearch, which creates a value box, a range box, a search-type combo and
' labels for each row whose sort-search column is "Y", and stores those control references back
' into the row. When Search is clicked, ValidSearch checks the input, then cmdSearch_Click writes
' the text, range and search-type letter into columns 1, 2 and 4, and CommandExit is raised.
' Clear, Reset and Cancel work on the same rows, and the caller reads OK2Search, MaxRows,
' IsEmptySearch and WhereClause afterwards. lFrmLoading is True while ShowSearch builds the panel,
' so change handlers do not react to the combos being filled.
Imports CommonDBLayer
Imports CyleNix
Imports IxvaRio
Public Class ctlSearch
#Region "Constants"
    ''' <summary>
    ''' Match-type codes; their values equal the ItemData given to search-type combo items in
    ''' ShowSearch: 0 Exact Match, 1 Start of Field, 2 Soundex, 3 Empty, 4 Any Part of Field.
    ''' </summary>
    Private Const pEXACT As Integer = 0
    Private Const pLIKE As Integer = 1
    Private Const pSOUNDEX As Integer = 2
    Private Const pEMPTY As Integer = 3
    Private Const pALL As Integer = 4

    ''' <summary>
    ''' Column subscripts for the second dimension of arrSearch. Several methods also index with the
    ''' bare numbers 1, 2, 3, 4, 5, 7, 8 and 9, so these values must stay equal to the columns those
    ''' numbers stand for.
    ''' </summary>
    Private Const pSRCHFIELDNAME As Integer = 0
    Private Const pSRCHTEXT As Integer = 1
    Private Const pRANGETEXT As Integer = 2
    Private Const pSRCHMASK As Integer = 3
    Private Const pSRCHTYPE As Integer = 4
    Private Const pSRCHFIELDTYPE As Integer = 5
    Private Const pSRCHSUMFIELD As Integer = 6
    Private Const pSRCHCMASK As Integer = 7
    Private Const pSRCHCMAXCHARS As Integer = 8
    Private Const pSRCHCMASK_CHAR_TABLE As Integer = 9
    Private Const pSRCHCUCASE As Integer = 10
    Private Const pSRCHSLABEL As Integer = 11
    Private Const pSRCHTABLENAME As Integer = 12
    Private Const pSRCHENCRYPT As Integer = 13
    Private Const pSRCHINCLTIME As Integer = 14
    Private Const pSRCHSORTSEARCH As Integer = 15
    Private Const pSRCHCHECKTYPE As Integer = 16
    Private Const pSRCHSOUNDEX As Integer = 17
    Private Const pSRCHSOUNDEXFIELDNAME As Integer = 18
    Private Const pSRCHCUSTOMFORMAT As Integer = 19
    Private Const pSRCHORDER As Integer = 20
    Private Const pSRCHCOL_ID As Integer = 21
    Private Const pSRCHCCOMBO As Integer = 22
    Private Const pSRCHREFERENCE As Integer = 23
    Private Const pSRCHCONTROLSEARCH As Integer = 24
    Private Const pSRCHCONTROLRANGE As Integer = 25
    Private Const pSRCHCONTROLCOMBO As Integer = 26
    Private Const pSRCHLBLFIELD As Integer = 27
    Private Const pSRCHLBLTO As Integer = 28
    Private Const pSRCHDEFWHERECLAUSE As Integer = 29
    ''' <summary>
    ''' Highest column index, so each row of the array needs columns 0 to 29.
    ''' </summary>
    Private Const pSRCHMAXCOLS As Integer = pSRCHDEFWHERECLAUSE
#End Region

#Region "Property Variables"
    ''' <summary>
    ''' Backing store for arrSearch: a two-dimensional Object array whose rows hold both the search
    ''' parameters and, after ShowSearch, the controls built for them.
    ''' </summary>
    Private m_arrSearch As Object = Nothing
    ''' <summary>
    ''' Raised by Cancel and by a search that passes validation; the handler receives this control
    ''' so it can read OK2Search, MaxRows and the updated array.
    ''' </summary>
    Public Event CommandExit(ByRef r_ctlSearch As ctlSearch)

    Public OK2Search As Boolean            'True if search not cancelled
    Public bolInternet As Boolean
    ''' <summary>
    ''' Passed to every lookup built in ShowSearch, shown in txtMaxRows, and read back from that box
    ''' when a search is run.
    ''' </summary>
    Public MaxRows As Long
    ''' <summary>
    ''' Set True by ShowSearch and recomputed by EmptySearch after each valid search.
    ''' </summary>
    Public IsEmptySearch As Boolean
    Public HelpFile As String
    ''' <summary>
    ''' cmdHelp is only visible when this is greater than zero.
    ''' </summary>
    Public SearchContextID As Long           'set to valid number if help is required
#End Region

#Region "Local Variable"
    ''' <summary>
    ''' True only while ShowSearch runs; cboSearchType_Change checks it so that filling the combos
    ''' does not trigger its range check.
    ''' </summary>
    Private lFrmLoading As Boolean
#End Region
    '
    'This object represents an array of structures used to contain the search parameters
    'used in the various search functions below. The individual field subscripts are
    'shown as constants above and in the search functions. If the subscripts referred to
    'in the form below, are changed, then the corresponding constant values must be altered
    '
    Public SearchByOR As Boolean       'True if union.False-Intersection
    ''' <summary>
    ''' Set True by cmdReset_Click and back to False at the start of ShowSearch.
    ''' </summary>
    Public ResetSearch As Boolean  'True means spaces in control search should not handled as null value
    Public SearchOnly As Boolean = False
    ''' <summary>
    ''' In this mode ShowSearch splits the fields into two columns and hides range boxes, type
    ''' combos and the Clear button.
    ''' </summary>
    Public SingleFieldSearch As Boolean = False  'True means the search contains only 1 field
    ''' <summary>
    ''' Both database layers are passed to SetupLookup for rows that use a lookup control.
    ''' </summary>
    Public objRefCommonDB As clsCommonDBLayer
    Public objSWCommonDB As clsCommonDBLayer

    ''' <summary>
    ''' Database type codes; intDBType is passed to SetupLookup and GetWhereFromQuickSearch.
    ''' </summary>
    Private Const pACCESS As Integer = 0
    Private Const pORACLE As Integer = 1
    Private Const pSQLSERVER As Integer = 2

    Public intDBType As Integer
    Public TableNumber As Long
    ''' <summary>
    ''' Wildcard handed to each lookup and to the where-clause builder.
    ''' </summary>
    Public WildChar As String = "%"
    Public Flags As String
    ''' <summary>
    ''' Filled only when SearchOnly is True, after a search passes validation.
    ''' </summary>
    Public WhereClause As String = ""
    Public FromClause As String = ""

''' <summary>
''' Replacing the array first disposes the controls that ShowSearch created for the old one, so the
''' old rows' controls never stay on the panel.
''' </summary>
Public Property arrSearch() As Object
    Get
        'Get property value
        Return m_arrSearch
    End Get
    Set(ByVal value As Object)
        'Remove the controls created for the previous array
        Dim lvMax As Integer
        Dim j As Integer
        ' The getter still returns the previous array here, because m_arrSearch is only replaced
        ' at the end.
        If Not IsNothing(arrSearch) Then
            ' UBound without a dimension argument returns the upper bound of the first dimension,
            ' which is the last row index.
            lvMax = UBound(arrSearch)
            For j = 0 To lvMax
                RemoveSearchControl(arrSearch(j, pSRCHLBLFIELD))
                RemoveSearchControl(arrSearch(j, pSRCHCONTROLSEARCH))
                RemoveSearchControl(arrSearch(j, pSRCHLBLTO))
                RemoveSearchControl(arrSearch(j, pSRCHCONTROLRANGE))
                RemoveSearchControl(arrSearch(j, pSRCHCONTROLCOMBO))
            Next
        End If
        m_arrSearch = value
    End Set
End Property
    ''' <summary>
    ''' Takes the control off this panel and disposes it. A cell that never received a control is
    ''' Nothing, and TypeOf Nothing Is IDisposable is False, so no Dispose call is made for it.
    ''' </summary>
    Private Sub RemoveSearchControl(ByVal v_objControl As Object)
        Me.Controls.Remove(v_objControl)
        If TypeOf v_objControl Is IDisposable Then CType(v_objControl, IDisposable).Dispose()
    End Sub
    ''' <summary>
    ''' Walks every item, so when several items carry the same ItemData the last one is selected. If
    ''' none match, ListIndex is left unchanged, which is why callers fall back to index 0 when it
    ''' is still -1.
    ''' </summary>
    Private Sub AssignSearchCombo(ByRef r_cboCombo As ctlComboBox, ByVal v_intValue As Integer)
        'This procedure assigns the appropriate values to the search
        'type combo boxes
        Dim intI As Integer
        For intI = 0 To r_cboCombo.ListCount - 1
            If r_cboCombo.ItemData(intI) = v_intValue Then
                r_cboCombo.ListIndex = intI
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True unless some row has trimmed search text that is both non-blank and different
    ''' from its trimmed mask column (column 3). Column 3 holds the blank masked text recorded in
    ''' ShowSearch, so an untouched masked box still counts as empty. For example, text "AB" with
    ''' column 3 "" makes the search non-empty.
    ''' </summary>
    Private Function EmptySearch() As Boolean
        Dim blnEmptySearch As Boolean
        Dim strCurVal As String
        Dim intI As Integer

        blnEmptySearch = True

        ' Checks every row, including rows that were not shown, and needs arrSearch to be set.
        For intI = 0 To UBound(arrSearch)
            strCurVal = Trim(arrSearch(intI, pSRCHTEXT))
            If strCurVal <> Trim(arrSearch(intI, pSRCHMASK)) And Trim(arrSearch(intI, pSRCHTEXT)) <> "" Then
                blnEmptySearch = False
                Exit For
            End If
        Next intI

        EmptySearch = blnEmptySearch
    End Function

    ''' <summary>
    ''' Returns False by leaving the function early after a message box and focusing the offending
    ''' control; it returns True only when every shown row passes. A range is rejected without a
    ''' start value, and numeric types must parse as numbers.
    ''' </summary>
    Private Function ValidSearch() As Boolean
        Dim intI As Integer
        Dim strCurSearch As String
        Dim strCurRange As String

        strCurSearch = ""
        strCurRange = ""

        If Not (IsNothing(arrSearch)) Then
            For intI = 0 To UBound(arrSearch)
                If arrSearch(intI, pSRCHSORTSEARCH) = "Y" Then
                    ' Date and boolean rows have no free text to check, so the range check is
                    ' skipped for them.
                    If (arrSearch(intI, 5) <> "D" And arrSearch(intI, 5) <> "B") Then
                        'If search/Range is a combo, then explicitly access Text/Value Property
                        If arrSearch(intI, pSRCHCCOMBO) <> "Y" Then
                            ' Text boxes expose their input through Text, lookups (combo flag "Y")
                            ' through Value.
                            strCurSearch = Trim(SU(arrSearch(intI, pSRCHCONTROLSEARCH).Text))
                            strCurRange = Trim(SU(arrSearch(intI, pSRCHCONTROLRANGE).Text))
                        Else
                            strCurSearch = Trim(SU(arrSearch(intI, pSRCHCONTROLSEARCH).Value))
                            strCurRange = Trim(SU(arrSearch(intI, pSRCHCONTROLRANGE).Value))
                        End If
                        ' For example, search "" with range "10" is rejected as an invalid range.
                        If strCurRange <> "" And strCurSearch = "" Then
                            MsgBox("Invalid Range!!", MsgBoxStyle.Exclamation, "Validation Error")
                            If arrSearch(intI, pSRCHCCOMBO) <> "Y" Then
                                arrSearch(intI, pSRCHCONTROLSEARCH).Focus()
                            Else
                                arrSearch(intI, pSRCHCONTROLSEARCH).Focus()
                            End If
                            Exit Function
                        End If
                    End If
                    'Validate numeric types
                    Select Case arrSearch(intI, 5)
                        ' Numeric field types N, S and A: for example, a search of "12a" fails
                        ' IsNumeric and is rejected.
                        Case "N", "S", "A"
                            If strCurSearch <> "" And Not (IsNumeric(strCurSearch)) Then
                                MsgBox("Invalid Number!!", MsgBoxStyle.Exclamation, "Validation Error")
                                If arrSearch(intI, pSRCHCCOMBO) <> "Y" Then
                                    arrSearch(intI, pSRCHCONTROLSEARCH).Focus()
                                Else
                                    arrSearch(intI, pSRCHCONTROLSEARCH).Focus()
                                End If
                                Exit Function
                            ElseIf strCurRange <> "" And Not (IsNumeric(strCurRange)) Then
                                MsgBox("Invalid Number!!", MsgBoxStyle.Exclamation, "Validation Error")
                                If arrSearch(intI, pSRCHCCOMBO) <> "Y" Then
                                    arrSearch(intI, pSRCHCONTROLRANGE).Focus()
                                Else
                                    arrSearch(intI, pSRCHCONTROLRANGE).Focus()
                                End If
                                Exit Function
                            End If
                    End Select
                End If
            Next intI
        End If
        ValidSearch = True

    End Function
    ''' <summary>
    ''' UniqueID is the row index that ShowSearch stored in the type combo. For text rows only (not
    ''' D, M, B or lookups), choosing Start of Field (ItemData 1) while the range box holds
    ''' non-blank text that differs from the blank mask text in column 3 resets the combo to Exact
    ''' Match and warns. This is skipped while loading and in single-field mode.
    ''' </summary>
    Private Sub cboSearchType_Change(ByVal UniqueID As Object)
        Dim objCurCombo As ctlComboBox
        Dim objCurRange As ctlTextBox
        'If combo changes from select/empty then clear out range field
        If arrSearch(UniqueID, 5) <> "D" And arrSearch(UniqueID, 5) <> "M" And arrSearch(UniqueID, 5) <> "B" And arrSearch(UniqueID, pSRCHCCOMBO) <> "Y" Then
            objCurCombo = arrSearch(UniqueID, pSRCHCONTROLCOMBO)
            objCurRange = arrSearch(UniqueID, pSRCHCONTROLRANGE)
            If Not lFrmLoading Then
                If Not SingleFieldSearch Then
                    If objCurCombo.ListIndex >= 0 Then
                        'Search imples LIKE , so clear range
                        If objCurCombo.ItemData(objCurCombo.ListIndex) = 1 _
                                    And objCurRange.Text <> arrSearch(UniqueID, 3) _
                                    And Trim(objCurRange.Text) <> "" Then
                            AssignSearchCombo(objCurCombo, 0)
                            MsgBox("Like Search Not Allowed With a Range!!", MsgBoxStyle.Exclamation, "Search Error")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the search as not to be run before notifying the host, so the handler can tell Cancel
    ''' apart from Search.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        OK2Search = False
        e = New EventArgs
        RaiseEvent CommandExit(Me)
    End Sub


    ''' <summary>
    ''' Empties every shown row's controls and sets each type combo back to the letter stored in
    ''' column 4, which holds the value from the last search or from the caller's setup. OK2Search
    ''' is cleared because nothing has been searched yet.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim currentField As Integer
        Dim tempDate As Date
        Dim switch1, switch2 As Object
        Dim i As Integer

        OK2Search = False

        If Not (IsNothing(arrSearch)) Then
            currentField = -1

            For i = 0 To UBound(arrSearch)
                If (arrSearch(i, pSRCHSORTSEARCH) = "Y") Then
                    currentField = currentField + 1

                    ' Column 5 is the field type: D date, B boolean; all other types use a text
                    ' box or lookup.
                    switch1 = arrSearch(i, 5)
                    Select Case switch1
                        Case "D"
                            ' tempDate is never assigned, so it holds the default Date value.
                            arrSearch(i, pSRCHCONTROLSEARCH).Value = tempDate
                            arrSearch(i, pSRCHCONTROLRANGE).Value = tempDate
                        ' Index 0 is the "None" entry added in ShowSearch.
                        Case "B"
                            arrSearch(i, pSRCHCONTROLSEARCH).SelectedIndex = 0
                            arrSearch(i, pSRCHCONTROLRANGE).SelectedIndex = 0
                        Case Else
                            If arrSearch(i, pSRCHCCOMBO) <> "Y" Then
                                ' The mask is removed before the text is cleared, then put back
                                ' from column 7 together with the maximum length from column 8.
                                arrSearch(i, pSRCHCONTROLSEARCH).Mask = ""
                                arrSearch(i, pSRCHCONTROLSEARCH).Text = ""
                                arrSearch(i, pSRCHCONTROLRANGE).Mask = ""
                                arrSearch(i, pSRCHCONTROLRANGE).Text = ""
                                If Trim(arrSearch(i, 7)) <> "" Then
                                    arrSearch(i, pSRCHCONTROLSEARCH).Mask = arrSearch(i, 7)
                                    arrSearch(i, pSRCHCONTROLRANGE).Mask = arrSearch(i, 7)
                                End If
                                arrSearch(i, pSRCHCONTROLSEARCH).MaxCharacters = arrSearch(i, 8)
                                arrSearch(i, pSRCHCONTROLRANGE).MaxCharacters = arrSearch(i, 8)
                            Else
                                arrSearch(i, pSRCHCONTROLSEARCH).Value = ""
                                arrSearch(i, pSRCHCONTROLRANGE).Value = ""
                            End If
                    End Select

                    ' Maps the column 4 letter to ItemData: L 1, S 2, N 3, A 4, and anything else
                    ' (such as E) 0. This is the reverse of the mapping in cmdSearch_Click.
                    switch2 = arrSearch(i, 4)

                    Select Case switch2
                        Case "L"
                            AssignSearchCombo(arrSearch(i, pSRCHCONTROLCOMBO), 1)
                        Case "S"
                            AssignSearchCombo(arrSearch(i, pSRCHCONTROLCOMBO), 2)
                        Case "N"
                            AssignSearchCombo(arrSearch(i, pSRCHCONTROLCOMBO), 3)
                        Case "A"
                            AssignSearchCombo(arrSearch(i, pSRCHCONTROLCOMBO), 4)
                        Case Else
                            AssignSearchCombo(arrSearch(i, pSRCHCONTROLCOMBO), 0)
                    End Select

                    ' The stored type may not be offered for this row; for example, a date row has
                    ' no Start of Field item. In that case the first item is selected.
                    If (arrSearch(i, pSRCHCONTROLCOMBO).ListIndex = -1) Then
                        arrSearch(i, pSRCHCONTROLCOMBO).ListIndex = 0
                    End If
                End If
            Next i
        End If

        ' Also clears the search-all box and goes back to intersection (AND) mode.
        txtSearchAll.Text = ""
        SearchByOR = False
        optInterSection.Checked = True

        ' Row 0 must have been shown for this cell to hold a control.
        arrSearch(0, pSRCHCONTROLSEARCH).Focus()

    End Sub
    '   The above code determines the current positions of the search
    '   type combos and resets accordingly
    '   Otherwise once a search is made the combos are reset to "Like"
    '   or "Exact Search"
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click


    End Sub

    ''' <summary>
    ''' Clears every field and then runs the search, so the host receives blank criteria with
    ''' OK2Search set by cmdSearch_Click when validation passes.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ResetSearch = True
        cmdClear_Click(sender, e)
        cmdSearch_Click(sender, e)
    End Sub
    '   Always perform a Clear Fields First
    '   This shows up all records in the list as Search was cancelled
    '   Form is hidden not unloaded as data from it is required.
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim currentField As Integer
        Dim switch1 As Object
        Dim i As Integer
        Dim tempDouble As Double

        If ValidSearch Then
            OK2Search = True

            If Not (IsNothing(arrSearch)) Then
                ' The union option button decides AND or OR unless search-all text forces OR
                ' below.
                SearchByOR = optUnion.Checked
                currentField = -1

                For i = 0 To UBound(arrSearch)
                    If (arrSearch(i, pSRCHSORTSEARCH) = "Y") Then
                        currentField = currentField + 1

                        switch1 = arrSearch(i, 5)
                        Select Case switch1
                            Case "D"
                                ' Dates are stored as yyyy-MM-dd strings.
                                arrSearch(i, 1) = Format(arrSearch(i, pSRCHCONTROLSEARCH).Value, "yyyy-MM-dd")
                                arrSearch(i, 2) = Format(arrSearch(i, pSRCHCONTROLRANGE).Value, "yyyy-MM-dd")
                            Case "B"
                                ' Index 1 (Checked) becomes "Y", index 2 (UnChecked) becomes "N",
                                ' and None leaves the column empty.
                                arrSearch(i, 1) = ""
                                If arrSearch(i, pSRCHCONTROLSEARCH).SelectedIndex > 0 Then
                                    arrSearch(i, 1) = IIf(arrSearch(i, pSRCHCONTROLSEARCH).SelectedIndex = 1, "Y", "N")
                                End If
                                arrSearch(i, 2) = ""
                                If arrSearch(i, pSRCHCONTROLRANGE).SelectedIndex > 0 Then
                                    arrSearch(i, 2) = IIf(arrSearch(i, pSRCHCONTROLRANGE).SelectedIndex = 1, "Y", "N")
                                End If
                            Case "N"
                                ' Numeric columns start empty and are only filled when NC of the
                                ' text is nonzero; lookups keep the raw text and plain boxes keep
                                ' the NC result.
                                arrSearch(i, 1) = ""
                                arrSearch(i, 2) = ""
                                If arrSearch(i, pSRCHCCOMBO) <> "Y" Then
                                    tempDouble = NC(arrSearch(i, pSRCHCONTROLSEARCH).Text)
                                    If tempDouble <> 0 Then arrSearch(i, 1) = tempDouble
                                    tempDouble = NC(arrSearch(i, pSRCHCONTROLRANGE).Text)
                                    If tempDouble <> 0 Then arrSearch(i, 2) = tempDouble
                                Else
                                    If NC(arrSearch(i, pSRCHCONTROLSEARCH).Text) <> 0 Then arrSearch(i, 1) = arrSearch(i, pSRCHCONTROLSEARCH).Text
                                    If NC(arrSearch(i, pSRCHCONTROLRANGE).Text) <> 0 Then arrSearch(i, 2) = arrSearch(i, pSRCHCONTROLRANGE).Text
                                End If
                            Case Else
                                If arrSearch(i, pSRCHCCOMBO) <> "Y" Then
                                    arrSearch(i, 1) = arrSearch(i, pSRCHCONTROLSEARCH).Text
                                    arrSearch(i, 2) = arrSearch(i, pSRCHCONTROLRANGE).Text
                                Else
                                    arrSearch(i, 1) = arrSearch(i, pSRCHCONTROLSEARCH).Text
                                    arrSearch(i, 2) = arrSearch(i, pSRCHCONTROLRANGE).Text
                                End If
                                ' Square brackets are removed from the search text but not from
                                ' the range; for example, "[AB]C" becomes "ABC".
                                arrSearch(i, 1) = Replace(arrSearch(i, 1), "[", "")
                                arrSearch(i, 1) = Replace(arrSearch(i, 1), "]", "")
                        End Select

                        ' Reverse of the mapping in cmdClear_Click: 0 E, 1 L, 2 S, 3 N (the Empty
                        ' item), 4 A. It needs a selected item, which ShowSearch always sets.
                        Select Case arrSearch(i, pSRCHCONTROLCOMBO).ItemData(arrSearch(i, pSRCHCONTROLCOMBO).ListIndex)
                            Case 1
                                arrSearch(i, 4) = "L"
                            Case 0
                                arrSearch(i, 4) = "E"
                            Case 2
                                arrSearch(i, 4) = "S"
                            Case 3
                                arrSearch(i, 4) = "N"
                            Case 4
                                arrSearch(i, 4) = "A"
                        End Select
                    End If
                Next i

                ' Search-all text forces OR and overwrites column 1 and column 4 only on rows
                ' whose type fits the text. For example, "42" fills only N and S rows, while
                ' "Smith" fills only rows that are not D, N or S. Rows that do not fit keep what
                ' the first loop wrote, and ranges are left as they are.
                If Len(Trim(txtSearchAll.Text)) > 0 Then
                    SearchByOR = True
                    For i = 0 To UBound(arrSearch)
                        If (arrSearch(i, pSRCHSORTSEARCH) = "Y") Then
                            currentField = currentField + 1
                            switch1 = arrSearch(i, 5)
                            Select Case switch1
                                Case "D"
                                    If IsDate(txtSearchAll.Text) Then
                                        arrSearch(i, 1) = Format(txtSearchAll.Text, "yyyy-MM-dd")
                                        arrSearch(i, 4) = "E"
                                    End If
                                Case "N", "S"
                                    If IsNumeric(txtSearchAll.Text) Then
                                        arrSearch(i, 1) = txtSearchAll.Text
                                        arrSearch(i, 4) = "E"
                                    End If
                                Case Else
                                    ' Text that reads as a date or a number is not applied to
                                    ' free-text rows; those rows get an any-part ("A") match.
                                    If Not IsDate(txtSearchAll.Text) And Not IsNumeric(txtSearchAll.Text) Then
                                        arrSearch(i, 1) = txtSearchAll.Text
                                        arrSearch(i, 1) = Replace(arrSearch(i, 1), "[", "")
                                        arrSearch(i, 1) = Replace(arrSearch(i, 1), "]", "")
                                        arrSearch(i, 4) = "A"
                                    End If
                            End Select
                        End If
                    Next i
                End If
            End If
            ' Runs after the array has been updated, so it judges the values just written.
            IsEmptySearch = EmptySearch()
            ' MaxRows is taken from the box shown on the panel, which may have been edited.
            MaxRows = NC(txtMaxRows.Text)
            If SearchOnly = True Then
                '   Search has been performed, satisfy secondary need for Where return
                WhereClause = GetWhereFromQuickSearch(intDBType, m_arrSearch, optUnion.Checked, WildChar)
            End If
            RaiseEvent CommandExit(Me)
        End If
    End Sub

    ''' <summary>
    ''' Only acts when Ctrl or Alt is held.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ctrl_key As Boolean
        Dim alt_key As Boolean
        ctrl_key = e.Control
        alt_key = e.Alt
        If ctrl_key Or alt_key Then
            ' With Ctrl held, True converts to -1, so the And leaves KeyCode unchanged. With only
            ' Alt held the result is 0, which matches no case.
            Select Case (e.KeyCode And ctrl_key)
                Case 67
                    'Ctrl+C: Cancel
                    cmdCancel_Click(sender, e)
                    e.SuppressKeyPress = True
                Case 70
                    'Ctrl+F: Find
                    cmdSearch_Click(sender, e)
                    e.SuppressKeyPress = True
            End Select
        End If

        If e.KeyCode = Keys.F1 Then

        End If

    End Sub
    ''' <summary>
    ''' Builds the panel for every row flagged "Y" in column 15, stores the created controls back
    ''' into the row, lays them out, loads their starting values from columns 1, 2 and 4, and then
    ''' sizes the panel. arrSearch must be set beforehand, and the host's settings (MaxRows,
    ''' SearchByOR, SingleFieldSearch, database objects) are read here.
    ''' </summary>
    Public Sub ShowSearch()
        ' Top of the first row in normal mode; single-field mode starts at 4 instead.
        Const TOPLINE = 28
        Dim lvComBox As ComboBox
        Dim lvComBox1 As ComboBox
        Dim lvSearchCtl As ctlComboBox
        Dim lvSearch As Object = Nothing
        Dim lvRange As Object = Nothing
        Dim lvDateSearch As ctlDateBox
        Dim lvDateRange As ctlDateBox
        Dim lvMax As Integer
        Dim lvCnt As Integer
        Dim intNoOfShowCols As Integer
        Dim lngX As Long
        Dim lngY As Long
        Dim lngTabIndex As Long
        Dim lblSearchTo As Label
        Dim lblSearchFrom As Label

        Dim lvLookup As ctlLookup = Nothing
        Dim lvLookup1 As ctlLookup = Nothing
        Dim intNoOfLkpCols As Integer

        Dim lvTextBox As ctlTextBox
        Dim lvTextBox1 As ctlTextBox

        intNoOfLkpCols = 0

        ResetSearch = False
        lFrmLoading = True
        OK2Search = False
        IsEmptySearch = True
        lngY = IIf(SingleFieldSearch, 4, TOPLINE)
        ' Left edge of every search box in the first column; range boxes sit at 284.
        lngX = 108
        lngTabIndex = 0

        cmdHelp.Visible = SearchContextID > 0

        If Not (IsNothing(arrSearch)) Then
            lvMax = UBound(arrSearch)
            For lvCnt = 0 To lvMax
                ' Counts the shown rows so that single-field mode can start its second column
                ' halfway through.
                If arrSearch(lvCnt, pSRCHSORTSEARCH) = "Y" Then
                    intNoOfLkpCols = intNoOfLkpCols + 1
                End If
            Next
            intNoOfLkpCols = Math.Truncate(Utility.Divz(intNoOfLkpCols, 2, 0))
            intNoOfShowCols = -1
            lvMax = UBound(arrSearch)
            For lvCnt = 0 To lvMax
                If arrSearch(lvCnt, pSRCHSORTSEARCH) = "Y" Then
                    intNoOfShowCols = intNoOfShowCols + 1
                    lvSearchCtl = New ctlComboBox
                    lvSearchCtl.Style = ctlComboBox.StyleType.DropDown
                    lvSearchCtl.HeaderText = "Code"
                    lvSearchCtl.ShowColumnHeader = False
                    ' UniqueID is the row index, so Change handlers can find their row in
                    ' arrSearch.
                    lvSearchCtl.UniqueID = lvCnt
                    AddHandler lvSearchCtl.Change, AddressOf cboSearchType_Change
                    Controls.Add(lvSearchCtl)
                    lvSearchCtl.Clear()
                    lvSearchCtl.Width = 105
                    lvSearchCtl.Height = 19
                    Select Case arrSearch(lvCnt, 5)
                        Case "D"
                            ' Date rows use two date-only boxes in 24-hour format.
                            lvDateSearch = New ctlDateBox
                            lvDateSearch.HourFormat = ctlDateBox.HourFormatType.H24
                            lvDateSearch.UseAMPM = False
                            lvDateSearch.ShowDateDrop = True
                            lvDateSearch.ShowSpinner = True
                            lvDateSearch.ShowCentury = True
                            lvDateSearch.ShowTime = False
                            Controls.Add(lvDateSearch)

                            lvDateRange = New ctlDateBox
                            lvDateRange.HourFormat = ctlDateBox.HourFormatType.H24
                            lvDateRange.UseAMPM = False
                            lvDateRange.ShowDateDrop = True
                            lvDateRange.ShowSpinner = True
                            lvDateRange.ShowCentury = True
                            lvDateRange.ShowTime = False
                            Controls.Add(lvDateRange)

                            lvSearch = lvDateSearch
                            lvRange = lvDateRange
                        Case "B"
                            'Boolean search
                            lvComBox = New ComboBox
                            lvComBox.DropDownStyle = ComboBoxStyle.DropDownList
                            Controls.Add(lvComBox)
                            lvComBox.Items.Add("None")
                            lvComBox.Items.Add("Checked")
                            lvComBox.Items.Add("UnChecked")

                            lvComBox1 = New ComboBox
                            lvComBox.DropDownStyle = ComboBoxStyle.DropDownList
                            Controls.Add(lvComBox1)
                            lvComBox1.Items.Add("None")
                            lvComBox1.Items.Add("Checked")
                            lvComBox1.Items.Add("UnChecked")

                            lvSearch = lvComBox
                            lvRange = lvComBox1

                        Case Else
                            If arrSearch(lvCnt, pSRCHCCOMBO) = "Y" Then
                                ' Lookup rows are configured from column 21 (column id) and column
                                ' 29 (default where clause); only the range lookup also gets a
                                ' Change handler, which enforces the no-range rule for Start of
                                ' Field.
                                lvLookup = New ctlLookup
                                lvLookup.AllowEdit = False
                                SetupLookup(objRefCommonDB, objSWCommonDB, intDBType, lvLookup, TableNumber, CLng(arrSearch(lvCnt, pSRCHCOL_ID)), CStr(arrSearch(lvCnt, 5)), MaxRows, WildChar, Flags, False, 0, arrSearch(lvCnt, pSRCHDEFWHERECLAUSE))
                                AddHandler lvLookup.KeyPress, AddressOf Me.lkpSearch_KeyPress
                                lvLookup.UniqueID = lvCnt
                                Controls.Add(lvLookup)

                                lvLookup1 = New ctlLookup
                                lvLookup1.AllowEdit = False
                                SetupLookup(objRefCommonDB, objSWCommonDB, intDBType, lvLookup1, TableNumber, CLng(arrSearch(lvCnt, pSRCHCOL_ID)), CStr(arrSearch(lvCnt, 5)), MaxRows, WildChar, Flags, False, 0, arrSearch(lvCnt, pSRCHDEFWHERECLAUSE))
                                AddHandler lvLookup1.KeyPress, AddressOf Me.lkpRange_KeyPress
                                AddHandler lvLookup1.Change, AddressOf Me.lkpRange_Change
                                lvLookup1.UniqueID = lvCnt
                                Controls.Add(lvLookup1)

                                lvSearch = lvLookup
                                lvRange = lvLookup1
                            Else
                                ' Plain text rows; the range box's Change handler enforces the
                                ' no-range rule, and column 10 "Y" makes both boxes upper case.
                                lvTextBox = New ctlTextBox
                                AddHandler lvTextBox.KeyPress, AddressOf Me.txtSearch_KeyPress
                                lvTextBox.UniqueID = lvCnt
                                If arrSearch(lvCnt, pSRCHCUCASE) = "Y" Then lvTextBox.CaseStyle = ctlTextBox.CaseStyleType.UpperCase
                                Controls.Add(lvTextBox)

                                lvTextBox1 = New ctlTextBox
                                AddHandler lvTextBox1.KeyPress, AddressOf Me.txtRange_KeyPress
                                AddHandler lvTextBox1.Change, AddressOf Me.txtRange_Change
                                lvTextBox1.UniqueID = lvCnt
                                If arrSearch(lvCnt, pSRCHCUCASE) = "Y" Then lvTextBox1.CaseStyle = ctlTextBox.CaseStyleType.UpperCase
                                Controls.Add(lvTextBox1)

                                lvSearch = lvTextBox
                                lvRange = lvTextBox1
                            End If
                    End Select
                    ' Later methods find the controls only through these cells, so they must be
                    ' filled before any button is used.
                    arrSearch(lvCnt, pSRCHCONTROLCOMBO) = lvSearchCtl
                    arrSearch(lvCnt, pSRCHCONTROLSEARCH) = lvSearch
                    arrSearch(lvCnt, pSRCHCONTROLRANGE) = lvRange
                    ' Each row takes three tab slots in order: search box, range box, then type
                    ' combo (assigned further down).
                    lvSearch.TabIndex = lngTabIndex
                    lngTabIndex = lngTabIndex + 1
                    lvRange.TabIndex = lngTabIndex
                    lngTabIndex = lngTabIndex + 1

                    lvSearch.SetBounds(lngX, lvSearch.Top, 141, 21)
                    lvRange.SetBounds(284, lvRange.Top, 141, 21)

                    ' Each row after the first moves down by the control height plus 4; for
                    ' example, with height 21 rows sit at 28, 53, 78.
                    If lvCnt > 0 Then lngY = lngY + lvSearch.Height + 4 'Space between next line
                    ' In single-field mode, the row whose shown index equals the halfway value
                    ' starts a second column at top 4, left 375.
                    If SingleFieldSearch And intNoOfShowCols = intNoOfLkpCols Then
                        lngY = 4
                        lngX = 375
                    End If

                    lvSearch.Top = lngY
                    lvSearch.left = lngX

                    lvRange.Top = lngY

                    lblSearchFrom = New Label
                    Me.Controls.Add(lblSearchFrom)
                    lblSearchTo = New Label
                    Me.Controls.Add(lblSearchTo)

                    lvSearchCtl.TabIndex = lngTabIndex
                    lngTabIndex = lngTabIndex + 1
                    lblSearchFrom.AutoSize = True
                    lblSearchFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    lblSearchFrom.Text = arrSearch(lvCnt, pSRCHSLABEL)
                    lblSearchFrom.Top = lvSearch.Top + 2
                    ' Right-aligns the field label (column 11) 5 pixels left of the search box,
                    ' using the width it has after AutoSize.
                    lblSearchFrom.Left = lvSearch.Left - lblSearchFrom.Width - 5
                    lblSearchFrom.Visible = True

                    lblSearchTo.AutoSize = True
                    lblSearchTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                    lblSearchTo.Text = "-to-"
                    lblSearchTo.Top = lvRange.Top + 2
                    lblSearchTo.Left = lvRange.Left - lblSearchTo.Width - 7

                    ' Boolean and M rows have no range, so the "-to-" label and range box are
                    ' hidden for them.
                    lblSearchTo.Visible = (arrSearch(lvCnt, 5) <> "B" And arrSearch(lvCnt, 5) <> "M")

                    arrSearch(lvCnt, pSRCHLBLFIELD) = lblSearchFrom
                    arrSearch(lvCnt, pSRCHLBLTO) = lblSearchTo

                    lvSearchCtl.Visible = (arrSearch(lvCnt, 5) <> "B")


                    ' M rows get no Exact Match item.
                    If arrSearch(lvCnt, 5) <> "M" Then
                        lvSearchCtl.AddItem("Exact Match")
                        lvSearchCtl.ItemData(lvSearchCtl.NewIndex) = 0
                    End If
                    'Add Start of Field and Any part of Field only for non DMNS

                    If arrSearch(lvCnt, 5) = "D" Or arrSearch(lvCnt, 5) = "N" Or arrSearch(lvCnt, 5) = "S" Or Len(Trim(arrSearch(lvCnt, 7))) > 0 Then
                    Else
                        lvSearchCtl.AddItem("Start of Field")
                        lvSearchCtl.ItemData(lvSearchCtl.NewIndex) = 1
                        lvSearchCtl.AddItem("Any Part of Field")
                        lvSearchCtl.ItemData(lvSearchCtl.NewIndex) = 4
                    End If

                    ' Soundex is offered only when column 17 is "Y"; Empty is always offered.
                    If arrSearch(lvCnt, pSRCHSOUNDEX) = "Y" Then
                        lvSearchCtl.AddItem("Soundex")
                        lvSearchCtl.ItemData(lvSearchCtl.NewIndex) = 2
                    End If
                    lvSearchCtl.AddItem("Empty")
                    lvSearchCtl.ItemData(lvSearchCtl.NewIndex) = 3

                    lvSearchCtl.ValueCol = 0

                    lvSearchCtl.Top = lvRange.Top
                    ' The type combo sits 11 pixels right of the range box.
                    lvSearchCtl.Left = lvRange.Left + lvRange.Width + 11
                    lvSearch.Visible = True
                    lvRange.Visible = (arrSearch(lvCnt, 5) <> "B" And arrSearch(lvCnt, 5) <> "M")

                    If arrSearch(lvCnt, 5) = "D" Then
                        ' Starting dates come from columns 1 and 2.
                        If Not IsEmptyDate(arrSearch(lvCnt, 1)) Then lvSearch.Value = CDate(arrSearch(lvCnt, 1))
                        If Not IsEmptyDate(arrSearch(lvCnt, 2)) Then lvRange.Value = CDate(arrSearch(lvCnt, 2))
                    ElseIf arrSearch(lvCnt, 5) = "B" Then
                        ' Restores the boolean choice: "Y" selects Checked, "N" selects UnChecked,
                        ' anything else None.
                        lvSearch.SelectedIndex = 0
                        If arrSearch(lvCnt, 1) = "Y" Then
                            lvSearch.SelectedIndex = 1
                        ElseIf arrSearch(lvCnt, 1) = "N" Then
                            lvSearch.SelectedIndex = 2
                        End If
                        lvRange.SelectedIndex = 0
                        If arrSearch(lvCnt, 2) = "Y" Then
                            lvRange.SelectedIndex = 1
                        ElseIf arrSearch(lvCnt, 2) = "N" Then
                            lvRange.SelectedIndex = 2
                        End If
                    Else
                        If arrSearch(lvCnt, pSRCHCCOMBO) <> "Y" Then
                            lvSearch.Mask = ""
                            lvSearch.CharacterTable = ""
                            lvSearch.Text = ""
                            lvRange.Mask = ""
                            lvRange.Text = ""
                            lvRange.CharacterTable = ""
                            ' Applies mask (column 7) and maximum length (column 8); the character
                            ' table in column 9 is used only when the mask is "?".
                            If Len(Trim(arrSearch(lvCnt, 7))) > 0 Then
                                lvSearch.Mask = arrSearch(lvCnt, 7)
                                lvRange.Mask = arrSearch(lvCnt, 7)
                                lvSearch.MaxCharacters = arrSearch(lvCnt, 8)
                                lvRange.MaxCharacters = arrSearch(lvCnt, 8)
                                If Trim(arrSearch(lvCnt, 7)) = "?" Then
                                    lvSearch.CharacterTable = arrSearch(lvCnt, 9)
                                    lvRange.CharacterTable = arrSearch(lvCnt, 9)
                                End If
                            End If
                            ' Column 3 records the search box text after the mask is set and
                            ' before any value is loaded, i.e. the blank masked text. EmptySearch
                            ' and cboSearchType_Change compare against it.
                            arrSearch(lvCnt, 3) = lvSearch.Text
                            lvSearch.Text = arrSearch(lvCnt, 1)
                            lvRange.Text = arrSearch(lvCnt, 2)
                        Else
                            ' lvLookup and lvLookup1 hold the lookups created for this row in the
                            ' branch above.
                            lvLookup.Value(False) = arrSearch(lvCnt, 1)
                            lvLookup1.Value(False) = arrSearch(lvCnt, 2)
                        End If
                    End If   '''D,B or normal
                    lvSearch.Tag = lvCnt
                    lvRange.Tag = lvCnt
                    ' Same letter-to-ItemData mapping as in cmdClear_Click, with the same fallback
                    ' to the first item.
                    Select Case arrSearch(lvCnt, 4)
                        Case "L"
                            AssignSearchCombo(lvSearchCtl, 1)
                        Case "S"
                            AssignSearchCombo(lvSearchCtl, 2)
                        Case "N"
                            AssignSearchCombo(lvSearchCtl, 3)
                        Case "A"
                            AssignSearchCombo(lvSearchCtl, 4)
                        Case Else
                            AssignSearchCombo(lvSearchCtl, 0)
                    End Select
                    If lvSearchCtl.ListIndex = -1 Then lvSearchCtl.ListIndex = 0

                    ' Single-field mode leaves only labels and search boxes visible.
                    If SingleFieldSearch Then
                        cmdClear.Visible = False
                        lblExactSearch.Visible = False
                        lblRange.Visible = False
                        lblTypeOfSearch.Visible = False
                        arrSearch(lvCnt, pSRCHCONTROLRANGE).Visible = False
                        arrSearch(lvCnt, pSRCHCONTROLCOMBO).Visible = False
                        arrSearch(lvCnt, pSRCHLBLTO).Visible = False
                    End If
                End If
            Next
            ' lvSearch holds the last row's search box, so the search-all line is placed 10 pixels
            ' below the last field.
            lblSearchAll.Top = lvSearch.Top + lvSearch.Height + 10
            txtSearchAll.Top = lvSearch.Top + lvSearch.Height + 10
            ' (shown rows × 4) is at least the three tab slots used per row, so these controls tab
            ' after every field.
            txtSearchAll.TabIndex = (intNoOfShowCols + 1) * 4

            cmdSearch.Top = txtSearchAll.Top + txtSearchAll.Height + 10
            cmdSearch.TabIndex = ((intNoOfShowCols + 1) * 4) + 1

            cmdCancel.Top = txtSearchAll.Top + txtSearchAll.Height + 10
            cmdCancel.TabIndex = ((intNoOfShowCols + 1) * 4) + 2

            cmdReset.Top = txtSearchAll.Top + txtSearchAll.Height + 10
            cmdReset.TabIndex = ((intNoOfShowCols + 1) * 4) + 2

            ' The option buttons sit 9 pixels above the buttons and are restored from SearchByOR.
            picSearchType.Top = cmdSearch.Top - 9
            optInterSection.Checked = Not SearchByOR
            optUnion.Checked = SearchByOR

            lblMaxRows.Top = cmdSearch.Top + 8
            txtMaxRows.Top = cmdSearch.Top + 4
            txtMaxRows.TabIndex = ((intNoOfShowCols + 1) * 4) + 3
            txtMaxRows.Text = (MaxRows)
            ' In SearchOnly mode the host only needs criteria, so Cancel, Reset and the row limit
            ' are hidden.
            If SearchOnly = True Then
                cmdCancel.Visible = False
                cmdReset.Visible = False
                lblMaxRows.Visible = False
                txtMaxRows.Visible = False
            End If

            ' Panel height ends at the bottom of the search-type box.
            Me.Height = picSearchType.Top + picSearchType.Height
        End If
        ' Change handlers act on user edits from here on.
        lFrmLoading = False
    End Sub
    ''' <summary>
    ''' Called when a lookup range changes: a non-blank range while Start of Field is selected
    ''' resets the type to Exact Match and warns.
    ''' </summary>
    Private Sub lkpRange_Change(ByVal UniqueID As Object)
        Dim lvSearchCtl As ctlComboBox
        Dim lvSearch As ctlLookup
        lvSearchCtl = arrSearch(UniqueID, pSRCHCONTROLCOMBO)
        lvSearch = arrSearch(UniqueID, pSRCHCONTROLRANGE)
        If Trim(lvSearch.Value(False)) <> "" Then
            If lvSearchCtl.ListIndex >= 0 Then
                'Search implies LIKE , so clear range
                If lvSearchCtl.ItemData(lvSearchCtl.ListIndex) = 1 Then
                    AssignSearchCombo(lvSearchCtl, 0)
                    MsgBox("Like Search Not Allowed With a Range!!", MsgBoxStyle.Exclamation, "Search Error")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns lowercase a–z (97–122) into uppercase by subtracting 32 when column 10 is "Y"; for
    ''' example, 98 "b" becomes 66 "B". The next three handlers do the same for their controls.
    ''' </summary>
    Private Sub lkpRange_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
        Dim intASCII As Integer
        intASCII = KeyAscii
        If intASCII >= 97 And intASCII <= 122 Then
            If arrSearch(UniqueID, pSRCHCUCASE) = "Y" Then
                KeyAscii = intASCII - 32
            End If
        End If
    End Sub

    Private Sub lkpSearch_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
        Dim intASCII As Integer
        intASCII = KeyAscii
        If intASCII >= 97 And intASCII <= 122 Then
            If arrSearch(UniqueID, pSRCHCUCASE) = "Y" Then
                KeyAscii = intASCII - 32
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text-box version of lkpRange_Change, with the same reset to Exact Match when a range is
    ''' typed under Start of Field.
    ''' </summary>
    Private Sub txtRange_Change(ByVal UniqueID As Object)
        Dim lvSearchCtl As ctlComboBox
        Dim lvSearch As ctlTextBox
        lvSearchCtl = arrSearch(UniqueID, pSRCHCONTROLCOMBO)
        lvSearch = arrSearch(UniqueID, pSRCHCONTROLRANGE)
        If Trim(lvSearch.Text) <> "" Then
            If lvSearchCtl.ListIndex >= 0 Then
                'Search imples LIKE , so clear range
                If lvSearchCtl.ItemData(lvSearchCtl.ListIndex) = 1 Then
                    AssignSearchCombo(lvSearchCtl, 0)
                    MsgBox("Like Search Not Allowed With a Range!!", MsgBoxStyle.Exclamation, "Search Error")
                End If
            End If
        End If
    End Sub
    Private Sub txtRange_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
        Dim intASCII As Integer
        intASCII = KeyAscii
        If intASCII >= 97 And intASCII <= 122 Then
            If arrSearch(UniqueID, pSRCHCUCASE) = "Y" Then
                KeyAscii = intASCII - 32
            End If
        End If
    End Sub

    Private Sub txtSearch_KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
        Dim intASCII As Integer
        intASCII = KeyAscii
        If intASCII >= 97 And intASCII <= 122 Then
            If arrSearch(UniqueID, pSRCHCUCASE) = "Y" Then
                KeyAscii = intASCII - 32
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the option buttons in line with cmdSearch_Click, which forces OR whenever search-all
    ''' text is present.
    ''' </summary>
    Private Sub txtSearchAll_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchAll.TextChanged
        'If User has specified a value in the search all textbox, then
        'automatically change search type to OR from AND.
        If Not optUnion.Checked And Len(txtSearchAll.Text) > 0 Then optUnion.Checked = True
    End Sub
    ''' <summary>
    ''' Enter on the host form runs the search and Escape cancels. This needs the control to be
    ''' placed on a form, so ParentForm is set.
    ''' </summary>
    Private Sub ctlSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ParentForm.AcceptButton = cmdSearch
        Me.ParentForm.CancelButton = cmdCancel
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim bm As System.Drawing.Bitmap

        ' Magenta pixels in each button image become transparent; the images must be Bitmaps for
        ' the cast to succeed.
        bm = CType(cmdHelp.Image, Bitmap)
        bm.MakeTransparent(Color.Magenta)
        cmdHelp.Image = bm

        bm = CType(cmdSearch.Image, Bitmap)
        bm.MakeTransparent(Color.Magenta)
        cmdSearch.Image = bm

        bm = CType(cmdCancel.Image, Bitmap)
        bm.MakeTransparent(Color.Magenta)
        cmdCancel.Image = bm

    End Sub
End Class
