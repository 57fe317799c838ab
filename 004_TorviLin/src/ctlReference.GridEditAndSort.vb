' Ties in-cell editing and column-header sorting on the reference screen's grids to per-grid
' settings in arrGridProp, arrMasterGrids and arrSort. Grid_BeginEdit builds a child clsReference
' for the edited row and keeps it in m_objReference. Grid_EndEdit then writes the new cell value
' through that same object and saves it, so the two handlers must run as a pair. Header clicks on
' the adjacent grids rebuild that grid's sort expression and redisplay it. Header clicks on
' grdReference move the clicked field to the front of arrSort and filter the records again.
Imports System.Windows.Forms
Imports CommonDBLayer

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

#Region "Public Variables"

#End Region
#Region "Grid Events"
    Private Sub Grid_BeginEdit(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        Dim objChildScreen As New clsReference
        Dim objRow As System.Windows.Forms.DataGridViewRow = Nothing
        Dim strWhereClause As String = ""
        Dim arrResults As Object = Nothing
        Dim grd As System.Windows.Forms.DataGridView
        Dim intGrid As Integer
        Dim blnAddOK As Boolean
        Dim cellFC As TextCell
        Dim cellCC As ComboCell
        Dim cellDC As DateCell
        Dim cellNC As NumericCell
        Dim cellUC As ComboCell
        Dim strDataType As String

        Debug.Print("Grid_BeginEdit")

        ' Tag is read late-bound and used as the first index into both arrGridProp and
        ' arrMasterGrids, so each grid's Tag must hold its own row number in those arrays.
        intGrid = sender.tag  'array fields dimension

        ' Editing is allowed only when all three hold: setting 22 is "Y", setting 0 is not "Y",
        ' and no other activity is running (strActivity is "NOACT"). Grid_EndEdit repeats the same
        ' test.
        If arrGridProp(intGrid, 22) = "Y" Then                  'u.d.f.
            If arrGridProp(intGrid, 0) <> "Y" _
                AndAlso strActivity = "NOACT" Then
                blnAddOK = True
            Else
                blnAddOK = False
            End If
        Else
            blnAddOK = False
        End If
        If blnAddOK AndAlso Not ViewOnly Then
            arrResults = arrMasterGrids(intGrid, 9)
            ' Column metadata is offset by one from grid columns: grid column N is described by
            ' row N-1 of arrResults. Column 8 of that row must be true before a cell can be
            ' edited.
            If arrResults(e.ColumnIndex - 1, 8) Then
                grd = arrGridProp(intGrid, 13)
                objRow = grd.Rows(e.RowIndex)

                'Do not assign a control to the GridCell here as this causes problems when
                'dbl-clicking on the grid
                objChildScreen = New clsReference
                objChildScreen.MyIcon = Me.ParentForm.Icon
                objChildScreen.objSWCommonDB = objSWCommonDB
                objChildScreen.objQBCommonDB = objQBCommonDB
                objChildScreen.intDBType = intDBType
                objChildScreen.objRefCommonDB = objRefCommonDB
                objChildScreen.objParent = Me
                objChildScreen.Default2New = False
                objChildScreen.Default2Replicate = False
                ' strWhereClause goes to GetNewDefaults first. Only afterwards is it prefixed with
                ' the grid's base filter from setting 10. For example, base "A=1" and clause "B=2"
                ' become "A=1 AND B=2".
                objChildScreen.objNewDefaults = GetNewDefaults(arrMasterGrids(intGrid, 6),
                    arrMasterGrids(intGrid, 1), strWhereClause)
                objChildScreen.SysRowID = objRow.Tag
                objChildScreen.ViewOnly = ViewOnly
                If Len(arrMasterGrids(intGrid, 10)) > 0 Then
                    strWhereClause = arrMasterGrids(intGrid, 10) & " AND " & strWhereClause
                End If
                objChildScreen.WhereClause = strWhereClause
                objChildScreen.HelpFile = HelpFile
                objChildScreen.WildChar = WildChar
                objChildScreen.UseQueryBuilder = UseQueryBuilder
                objChildScreen.InitDir = InitDir
                objChildScreen.HideAdd = (arrGridProp(intGrid, 5) = "Y")
                ' Replicate is hidden whenever Add is hidden, as well as when its own setting 6 is
                ' "Y".
                objChildScreen.HideReplicate = (arrGridProp(intGrid, 6) = "Y" _
                    Or arrGridProp(intGrid, 5) = "Y")
                objChildScreen.HideDelete = (arrGridProp(intGrid, 7) = "Y")
                objChildScreen.HidePrint = (arrGridProp(intGrid, 8) = "Y")
                objChildScreen.MaxRows = Me.MaxRows
                objChildScreen.UseSWFields = Me.UseSWFields
                objChildScreen.SilentCount = Me.SilentCount
                objChildScreen.SilentSort = Me.SilentSort
                objChildScreen.StationID = Me.StationID
                objChildScreen.FirstName = Me.FirstName
                objChildScreen.LastName = Me.LastName
                objChildScreen.MailLogonUI = Me.MailLogonUI
                objChildScreen.MailPassword = Me.MailPassword
                objChildScreen.MailToCol_ID = Me.MailToCol_ID
                objChildScreen.MailUserName = Me.MailUserName
                objChildScreen.Flags = Me.Flags
                objChildScreen.CustomHiddenFlags = Me.CustomHiddenFlags
                objChildScreen.CustomTabs = Me.CustomTabs
                objChildScreen.TableNumber = arrMasterGrids(intGrid, 0)
                ' If InitReference fails, nothing is stored and the edit is cancelled.
                ' m_objReference then still points to whatever object an earlier edit left there.
                If objChildScreen.InitReference() Then
                    'Save ctlReference, so that it can be referenced later
                    m_objReference = objChildScreen
                    'Only create controls for columns the user can enter data into
                    strDataType = arrResults(e.ColumnIndex - 1, 0).ToString
                    ' Type codes choose the cell template that gets the child screen's control for
                    ' this field (metadata column 2). Column 9 = "N" selects a text or numeric
                    ' editor; any other value selects a combo. Codes "B" and "M" get no control.
                    Select Case strDataType
                        Case "C"
                            If arrResults(e.ColumnIndex - 1, 9) = "N" Then
                                cellFC = CType(grd.Columns(e.ColumnIndex).CellTemplate, TextCell)
                                cellFC.SWTextEditingControl = _
                                    objChildScreen.GetControl(arrResults(e.ColumnIndex - 1, 2))
                            Else
                                cellCC = CType(grd.Columns(e.ColumnIndex).CellTemplate, ComboCell)
                                cellCC.SWComboEditingControl = _
                                    objChildScreen.GetControl(arrResults(e.ColumnIndex - 1, 2))
                            End If
                        Case "D"
                            cellDC = CType(grd.Columns(e.ColumnIndex).CellTemplate, DateCell)
                            cellDC.SWDateEditingControl = _
                                objChildScreen.GetControl(arrResults(e.ColumnIndex - 1, 2))
                        Case "N", "S", "A"
                            If arrResults(e.ColumnIndex - 1, 9) = "N" Then
                                cellNC = CType(grd.Columns(e.ColumnIndex).CellTemplate, NumericCell)
                                cellNC.SWNumericEditingControl = _
                                    objChildScreen.GetControl(arrResults(e.ColumnIndex - 1, 2))
                            Else
                                cellUC = CType(grd.Columns(e.ColumnIndex).CellTemplate, ComboCell)
                                cellUC.SWComboEditingControl = _
                                    objChildScreen.GetControl(arrResults(e.ColumnIndex - 1, 2))
                            End If
                        Case "B"
                            'Nothing
                        Case "M"
                            'Nothing
                    End Select
                Else
                    e.Cancel = True
                End If
            Else        'no validation table - cannot drill down to children
                e.Cancel = True
            End If
        Else            'no add permission - cannot edit
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_EndEdit(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim arrResults As Object = Nothing
        Dim cell As System.Windows.Forms.DataGridViewCell
        Dim grd As System.Windows.Forms.DataGridView
        Dim objRow As System.Windows.Forms.DataGridViewRow = Nothing
        Dim intGrid As Integer
        Dim objChildScreen As clsReference
        Dim blnAddOK As Boolean

        ' This relies on Grid_BeginEdit having stored the child screen for the same cell in
        ' m_objReference.
        objChildScreen = m_objReference
        intGrid = sender.tag  'array fields dimension

        If arrGridProp(intGrid, 22) = "Y" Then                  'u.d.f.
            If arrGridProp(intGrid, 0) <> "Y" _
                AndAlso strActivity = "NOACT" Then
                blnAddOK = True
            Else
                blnAddOK = False
            End If
        Else
            blnAddOK = False
        End If
        If blnAddOK AndAlso Not ViewOnly Then
            grd = arrGridProp(intGrid, 13)
            objRow = grd.Rows(e.RowIndex)
            cell = objRow.Cells(e.ColumnIndex)

            arrResults = arrMasterGrids(intGrid, 9)
            ' UpdateControl gets the field key from metadata column 2 and the edited cell value.
            ' The record is saved only when it returns True.
            If objChildScreen.UpdateControl(arrResults(e.ColumnIndex - 1, 2), cell.Value) Then
                objChildScreen.SaveReference()
            End If
        End If
    End Sub

    Private Sub Grid_ColumnClick(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        'Temporary event used by adjacent grid
        Dim arrResults As Object
        Dim grd As System.Windows.Forms.DataGridView
        Dim intGrid As Integer

        intGrid = sender.tag  'array fields dimension
        grd = arrGridProp(intGrid, 13)
        arrResults = arrMasterGrids(intGrid, 9)

        If arrMasterGrids(intGrid, 14) = "Y" Then     'no sort
        Else    'sort allowed
            ' Metadata column 6 holds the direction this click will use, and column 7 holds the
            ' expression to sort on. The result goes into setting 4 as, for example, "Name ASC".
            If arrResults(e.ColumnIndex - 1, 6) = "A" Then  'asc field[7] = desc sort sequence
                arrMasterGrids(intGrid, 4) = arrResults(e.ColumnIndex - 1, 7) & " ASC"
            Else
                arrMasterGrids(intGrid, 4) = arrResults(e.ColumnIndex - 1, 7) & " DESC"
            End If
            ' After the new sort expression is stored, ScatterUDFGrid and ValidCol redisplay the
            ' grid.
            Call ScatterUDFGrid(intGrid, "", -1, 0)
            Call ValidCol("", 3, False, 0, Nothing, False)
        End If

        ' The direction flag is flipped after every click, so "A" sorts ascending now and leaves
        ' "D" for the next click. It is then stored back in setting 9.
        arrResults(e.ColumnIndex - 1, 6) = _
            IIf(arrResults(e.ColumnIndex - 1, 6) = "A", "D", "A")  'toggle asc/desc
        arrMasterGrids(intGrid, 9) = arrResults
    End Sub

    Private Sub grdReference_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles grdReference.ColumnClick
        Dim intCol As Integer

        'don't show records while sorting 
        Me.Cursor = Cursors.WaitCursor
        ' Layout stays suspended until ResumeLayout below. Any early exit must resume it
        ' and restore the cursor.
        Me.SuspendLayout()

        ' The loop looks for the arrSort column whose row 3 matches this field's key in arrSearch
        ' column 21. When nothing matches, intCol ends at UBound+1 (for example 5 when UBound is
        ' 4), and the If below skips the re-sort.
        For intCol = 0 To UBound(Me.arrSort, 2)
            If Me.arrSort(3, intCol) = Me.arrSearch(e.Column - 1, 21) Then
                Exit For
            End If
        Next intCol

        'find the top most sort column and reverse the sort order
        If intCol <= UBound(Me.arrSort, 2) Then
            ' Toggle between ascending and descending sort order, stored in array position 20
            If Me.arrSearch(e.Column - 1, 20) = "A" Then
                ' Column 20 of arrSearch works like the adjacent grid's flag: it gives the
                ' direction for this click and is flipped right after.
                ReOrderGrid(intCol, "ASC")
            Else
                ReOrderGrid(intCol, "DESC")
            End If

            'Sort the column order at the same time as the reference field sorts are adjusted
            Me.arrSearch(e.Column - 1, 20) = IIf(Me.arrSearch(e.Column - 1, 20) = "A", "D", "A")
        End If

        ' Layout is resumed and the cursor restored on every path, including when no matching sort
        ' column was found.
        Me.ResumeLayout()
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Runs in this order: UpdateControls(True), promote intLeadingSort in arrSort, refilter the
    ''' records, reset the current row to 0, then UpdateControls(False).
    ''' </summary>
    Public Sub ReOrderGrid(ByVal intLeadingSort As Integer, ByVal strSortOrder As String)

        UpdateControls(True)
        'Reorder sort order and break ties - last column to be This column
        ReOrderSort(Me.arrSort, intLeadingSort, strSortOrder)
        ' If FilterReference returns False, the user sees a message. The sort change stays in
        ' arrSort and the row reset still happens.
        If Not Me.FilterReference(True, "", False, False) Then
            MsgBox("No records retrieved based on the current search criteria!", _
                MsgBoxStyle.Exclamation, "Search Error")
        End If
        m_intCurrRow = 0
        'default to no current row
        UpdateControls(False)

    End Sub
    ''' <summary>
    ''' arrSort has five rows per sort column, and row 1 holds the direction. The array reference is
    ''' passed in, so the swaps written here show through Me.arrSort.
    ''' </summary>
    Private Sub ReOrderSort(ByVal arrSort As Object, ByVal intLeadingSort As Integer, ByVal strSortOrder As String)
        'swap after resort column and ASC/DESC column with new leading column if there
        '   was a break
        Dim varTemp(4) As Object

        ' Any order other than "NONE" swaps the chosen column with column 0 and gives it the new
        ' direction. With intLeadingSort = 2, column 2 moves to position 0 with strSortOrder, and
        ' the old column 0 moves to position 2 keeping its old direction.
        If strSortOrder <> "NONE" Then
            'save leading sort order 
            varTemp(0) = arrSort(0, 0)
            varTemp(1) = arrSort(1, 0)
            varTemp(2) = arrSort(2, 0)
            varTemp(3) = arrSort(3, 0)
            varTemp(4) = arrSort(4, 0)

            'put new column in leading order
            arrSort(0, 0) = arrSort(0, intLeadingSort)
            arrSort(1, 0) = strSortOrder
            arrSort(2, 0) = arrSort(2, intLeadingSort)
            arrSort(3, 0) = arrSort(3, intLeadingSort)
            arrSort(4, 0) = arrSort(4, intLeadingSort)

            'put old leading sort in new leading sort
            If intLeadingSort > 0 Then
                'swap old leading sort with demoted sort order
                arrSort(0, intLeadingSort) = varTemp(0)
                arrSort(1, intLeadingSort) = varTemp(1)
                arrSort(2, intLeadingSort) = varTemp(2)
                arrSort(3, intLeadingSort) = varTemp(3)
                arrSort(4, intLeadingSort) = varTemp(4)
            End If
        Else
            ' "NONE" sets only that column's direction and leaves its position unchanged.
            arrSort(1, intLeadingSort) = strSortOrder
        End If
    End Sub

    Private Sub grdReference_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdReference.DoubleClick
        Dim intField As Integer

        ' A visible cmdExtra takes over double-click. Otherwise the first field with setting 1 =
        ' "U" and setting 37 = "Y" is clicked, and Exit For stops after that one.
        If cmdExtra.Visible Then
            ExtraClick()
        Else
            For intField = 0 To UBound(Me.arrFieldProp, 1)
                If Me.arrFieldProp(intField, 1) = "U" Then
                    If Me.arrFieldProp(intField, 37) = "Y" Then
                        SW_Click(intField)
                        Exit For
                    End If
                End If
            Next intField
        End If
    End Sub
#End Region
End Class
