' Loads one database record into the reference form's edit controls, and reports which list item
' or grid row is currently selected. Scatter builds a SELECT keyed on the list item's Tag and
' opens it through objSWCommonDB. It then walks the result fields in order, pairing each with a
' row of arrFieldProp and writing the value into that row's control according to its type flag.
' strActivity holds "LOAD" while the controls are filled and "NOACT" otherwise. After filling,
' Scatter can reset the master grids and redraw the UDF grid, then always calls ValidCol.
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer.clsCommonDBLayer
Imports ValvoTo.clsSQLAutoColumns
Imports CyleNix.ctlProgCtrl
Imports IxvaRio.ctlLookup

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

#Region "Variables"

#End Region

#Region "Database Scatter Presentation Code"

    ''' <summary>
    ''' Returns False only when the query opens but returns no rows. A failed open still returns
    ''' True, and the controls are left unchanged.
    ''' </summary>
    Private Function Scatter(ByVal Item As System.Windows.Forms.ListViewItem, Optional ByVal bolRewriteUDFGrid As Boolean = True) As Boolean

        Dim mvarSQL As String
        Dim objRS As CommonDBLayer.ArraySet = Nothing
        Dim intFieldLoop As Integer
        Dim lngFieldCount As Integer
        Dim intScatterOK As Integer
        Dim intGridFieldCount As Integer
        Dim intFieldCount As Integer
        ' This variable is never assigned, so it keeps the Date default of 1/1/0001 and is what
        ' null date fields receive.
        Dim strDateValue As Date
        Dim i As Integer
        Dim strFieldType As String
        Dim lngFieldIndex As String
        Dim ctlFieldInput As IxvaRio.ctlLookup
        Dim ctlCurrentBox As CyleNix.ctlDoubleBox
        Dim chkCurrentCheck As CheckBox
        Dim pictButtonPict As PictureBox

        Scatter = True

        ' The status bar position is 1-based, so the first list item (Index 0) is shown as record
        ' 1.
        SetStatusBar(m_lngTotalRecords, , , 0, Item.Index + 1)

        ' The row key comes from Item.Tag, formatted by SQLSysRowIDType for the current database
        ' type and compared with the converted system row id column.
        mvarSQL = "SELECT " & strScatterCols & " FROM " & strScatterTables & " WHERE " &
                    CommonRef.ConvertSysRowID(strTableName, strSysRowID) & " = " _
                  & CommonRef.SQLSysRowIDType(intDBType, Item.Tag, strSysRowIDType)

        ' The default filter and the join condition are each appended with AND only when they are
        ' non-blank after trimming.
        If Len(Trim(strDefWhereClause)) > 0 Then
            mvarSQL = mvarSQL & " AND " & strDefWhereClause
        End If

        If Len(Trim(strScatterJoin)) > 0 Then
            mvarSQL = mvarSQL & " AND " & strScatterJoin
        End If

        If Not objSWCommonDB.OpenArraySet(mvarSQL, objRS) Then

            strActivity = "NOACT"

        Else

            If objRS.IsEmptySet Then

                Scatter = False
                strActivity = "NOACT"

            Else
                strActivity = "LOAD"

                ' This is the last zero-based field index; for example, five returned fields give
                ' a loop from 0 to 4.
                lngFieldCount = objRS.Fields.Count - 1
                intGridFieldCount = 0
                For intFieldLoop = 0 To lngFieldCount

                    ' The arrFieldProp row index equals the loop index, so its rows must follow
                    ' the SELECT column order; the value is read from the field one position after
                    ' that index.
                    intGridFieldCount = intFieldLoop

                    strFieldType = arrFieldProp(intGridFieldCount, FI.TypeFlag)

                    ' Rows without a bound control are skipped, although their field position is
                    ' still consumed.
                    If Not IsNothing(arrFieldProp(intGridFieldCount, FI.Control)) Then

                        Select Case strFieldType
                            Case "M" 'field is an memo type

                                arrFieldProp(intGridFieldCount, FI.Control).Text = CommonRef.CheckDecrypt(arrFieldProp(intGridFieldCount, FI.DataMask), CC(objRS.Fields(intFieldLoop + 1).Value))

                            Case "C"

                                ' Non-lookup text goes through CheckDecrypt with the row's
                                ' DataMask, while lookup controls take the value through their
                                ' Value property instead.
                                If arrFieldProp(intGridFieldCount, FI.LookUpFlag) <> "Y" Then
                                    arrFieldProp(intGridFieldCount, FI.Control).Text = CommonRef.CheckDecrypt(arrFieldProp(intGridFieldCount, FI.DataMask), CC(objRS.Fields(intFieldLoop + 1).Value))
                                Else
                                    ctlFieldInput = arrFieldProp(intGridFieldCount, FI.Control)
                                    If Not IsNothing(objRS.Fields(intFieldLoop + 1).Value) Then
                                        'set lookup value
                                        ctlFieldInput.Value = CommonRef.CheckDecrypt(arrFieldProp(intGridFieldCount, FI.DataMask),
                                                                                     objRS.Fields(intFieldLoop + 1).Value)
                                    Else
                                        ' A null lookup value clears a character lookup to an
                                        ' empty string; numeric lookups get 0 instead.
                                        ctlFieldInput.Value = ""
                                    End If
                                End If
                            Case "D"

                                If Not IsNothing(objRS.Fields(intFieldLoop + 1).Value) Then
                                    arrFieldProp(intGridFieldCount, FI.Control).Value = objRS.Fields(intFieldLoop + 1).Value
                                Else
                                    arrFieldProp(intGridFieldCount, FI.Control).Value = strDateValue
                                End If

                            ' N, S and A types all fill a double box via NC unless flagged as
                            ' lookups.
                            Case "N", "S", "A"
                                If arrFieldProp(intGridFieldCount, FI.LookUpFlag) <> "Y" Then
                                    ctlCurrentBox = arrFieldProp(intGridFieldCount, FI.Control)
                                    ctlCurrentBox.Value = CommonRef.CheckDecrypt(arrFieldProp(intGridFieldCount, FI.DataMask), NC(objRS.Fields(intFieldLoop + 1).Value))
                                Else
                                    ctlFieldInput = arrFieldProp(intGridFieldCount, FI.Control)
                                    If Not IsNothing(objRS.Fields(intFieldLoop + 1).Value) Then
                                        'set lookup value
                                        ctlFieldInput.Value = CommonRef.CheckDecrypt(arrFieldProp(intGridFieldCount, FI.DataMask),
                                                                                     objRS.Fields(intFieldLoop + 1).Value)
                                    Else
                                        ctlFieldInput.Value = 0
                                    End If
                                End If
                            Case "B"

                                chkCurrentCheck = arrFieldProp(intGridFieldCount, FI.Control)
                                ' Cleared first, so a blank text value leaves the box unchecked.
                                chkCurrentCheck.Checked = False
                                ' A numeric flag stored as a number checks the box for any
                                ' non-zero value (2 checks, 0 clears); otherwise only the text "Y"
                                ' checks it and any other non-blank text clears it.
                                If arrFieldProp(intGridFieldCount, FI.NotCheckBox) = "Y" Then
                                    chkCurrentCheck.Checked = IIf(NC(objRS.Fields(intFieldLoop + 1).Value) = 0, False, True)
                                Else
                                    If Len(CC(objRS.Fields(intFieldLoop + 1).Value)) > 0 Then
                                        chkCurrentCheck.Checked = IIf(CC(objRS.Fields(intFieldLoop + 1).Value) = "Y", True, False)
                                    End If
                                End If
                            Case "P"
                                pictButtonPict = arrFieldProp(intGridFieldCount, FI.Control)
                                If Not IsNothing(objRS.Fields(intFieldLoop + 1).Value) Then
                                    ' The raw value is kept in PictureData even when no image is
                                    ' displayed.
                                    arrFieldProp(intGridFieldCount, FI.PictureData) = objRS.Fields(intFieldLoop + 1).Value
                                    'test for size of array before moving to image object
                                    If VarType(objRS.Fields(intFieldLoop + 1).Value) = vbString AndAlso Len(objRS.Fields(intFieldLoop + 1).Value) = 0 OrElse UBound(objRS.Fields(intFieldLoop + 1).Value, 1) = 0 Then
                                        pictButtonPict.Image = Nothing
                                    Else
                                        pictButtonPict.Image = ByteArray2Image(objRS.Fields(intFieldLoop + 1).Value)
                                    End If
                                    pictButtonPict.Refresh()
                                Else
                                    pictButtonPict.Image = Nothing
                                    arrFieldProp(intGridFieldCount, FI.PictureData) = Nothing

                                End If


                        End Select
                    End If
                Next

                ' Both operands are evaluated because And does not short-circuit. The grid refresh
                ' runs only when requested and when master grids exist.
                If bolRewriteUDFGrid And Not IsNothing(arrMasterGrids) Then

                    intFieldCount = UBound(arrMasterGrids, 1)
                    For intFieldLoop = 0 To intFieldCount
                        ' Marking every master grid as not initial before ScatterUDFGrid lets the
                        ' selected tab's grid be rebuilt for the newly loaded record.
                        arrMasterGrids(intFieldLoop, MI.Initial) = False
                    Next
                    ScatterUDFGrid(-2, "", tabReference.SelectedIndex)
                End If

                ' Runs after every non-empty load, whether or not the UDF grid was redrawn.
                ValidCol("", 3)

                strActivity = "NOACT"
            End If
        End If

    End Function
#End Region

#Region "Selection Functions"

    ''' <summary>
    ''' Walks the items in order and returns the first selected one through r_lstItem. For example,
    ''' with items 1 and 3 selected and v_blnDeselect True, item 1 is returned and item 3 is
    ''' deselected; with False the loop stops at item 1 and item 3 stays selected.
    ''' </summary>
    Private Function IsSelected(ByRef r_lstView As System.Windows.Forms.ListView, Optional ByRef r_lstItem As System.Windows.Forms.ListViewItem = Nothing, Optional ByVal v_blnDeselect As Boolean = False) As Boolean

        'Description:   Checks whether an item is selected at the moment.
        'Return:        Boolean - True if there is an item selected, False if not.
        '               This parameter is not always needed to be set as ByRef.
        'Arguments:     r_lstItem - any type of ListViewItem
        '               blnDeselect - If this flag is set to False the function stops
        '               after it has encountered the first item that is selected.
        '               If it is set to True it continues and Deselects all items
        '               beside the FoundItem.

        Dim blnSelected As Boolean
        Dim i As Integer
        Dim j As Integer

        With r_lstView
            j = .Items.Count
            For i = 0 To j - 1
                If .Items(i).Selected Then
                    ' blnSelected separates the first selected item, which is kept, from any later
                    ' ones, which are deselected.
                    If Not blnSelected Then
                        r_lstItem = .Items(i)
                        .Items(i).Selected = True
                        blnSelected = True
                        If Not v_blnDeselect Then Exit For
                    Else
                        .Items(i).Selected = False
                    End If
                End If
            Next
        End With
        ' When nothing is selected the result is False and r_lstItem keeps whatever the caller
        ' passed in.
        IsSelected = blnSelected
    End Function

    ''' <summary>
    ''' Uses the grid's current row rather than its selected rows, so a focused but unselected row
    ''' still counts. r_objRow is left unchanged when there is no current row.
    ''' </summary>
    Private Function IsSelectedData(ByRef r_objGrid As System.Windows.Forms.DataGridView, Optional ByRef r_objRow As System.Windows.Forms.DataGridViewRow = Nothing) As Boolean

        'Description:   Checks whether a row is selected at the moment.
        'Return:        Boolean - True if there is a row selected, False if not.
        '               This parameter is not always needed to be set as ByRef.
        'Arguments:     r_objRow - row
        '               v_blnDeselect - not applicable

        Dim blnSelected As Boolean

        If Not IsNothing(r_objGrid.CurrentRow) Then
            r_objRow = r_objGrid.CurrentRow
            blnSelected = True
        End If
        IsSelectedData = blnSelected

    End Function

#End Region
End Class
