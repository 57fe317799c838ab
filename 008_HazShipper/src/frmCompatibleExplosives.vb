' Edits a square table of compatibility codes between explosive groups and writes it back to
' CompatibleExplosives. Form_Load makes each explosive group from HazMat both a column and a row
' in the same order, then LoadGrid fills the cells. A double-click sets one pair through
' frmSetComp, and Save runs SaveGrid, which stores only the upper half of the grid. m_blnLoading
' keeps SaveGrid from running while the grid is built.
Option Compare Text

Imports CommonSystem
Imports CyraFen
Imports RenvoNia
Imports CommonDBLayer


Public Class frmCompatibleExplosives
    ''' <summary>
    ''' Regulation type set in Form_Load; it filters the HazMat query and picks the column read and
    ''' written, with 1 meaning CompatibleCFR.
    ''' </summary>
    Dim m_intCompType As Integer
    ''' <summary>
    ''' True while Form_Load builds and fills the grid; SaveGrid returns at once while it is set.
    ''' </summary>
    Dim m_blnLoading As Boolean = False

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The form is disabled so no click reaches the grid or buttons until every statement has
        ' run.
        Me.Enabled = False
        SaveGrid()
        Me.Enabled = True
        Me.Close()
    End Sub

    Private Sub SaveGrid()
        Dim objArraysetEx As Arrayset = Nothing
        Dim intColStart As Integer
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intRows As Integer
        Dim intCols As Integer
        Dim strSQL As String
        Dim objArraysetEx2 As Arrayset = Nothing

        If m_blnLoading Then
            Exit Sub
        End If

        ' Every record's code is blanked first, with no WHERE clause, so a pair whose cell was
        ' emptied ends up blank, since the loop below writes only cells with text; records are
        ' never deleted.
        strSQL = "UPDATE CompatibleExplosives SET "
        Select Case m_intCompType
            Case 1
                strSQL = strSQL + "CompatibleCFR = '' "
        End Select
        Sys.objHazCommonDB.ExecuteSQL(strSQL)

        intRows = flxGrid.Rows.Count - 1
        intCols = flxGrid.Columns.Count - 1
        ' Only the diagonal and the cells right of it are walked, so each pair is written once
        ' with the row group as Group1. For three groups, row 0 covers columns 0 to 2, row 1
        ' covers 1 and 2, row 2 only 2: six cells.
        intColStart = 0
        For intRow = 0 To intRows
            For intCol = intColStart To intCols
                If Len(Trim(flxGrid.Rows(intRow).Cells(intCol).Value)) > 0 Then
                    strSQL = "SELECT Count(*) As CountOfRec FROM CompatibleExplosives " & _
                             "WHERE Group1 = '" & Replace(CStr(flxGrid.Rows(intRow).HeaderCell.Value), "'", "''") & "' " & _
                             "AND Group2 = '" & Replace(flxGrid.Columns(intCol).HeaderText, "'", "''") & "'"
                    ' A pair with no record yet is inserted first so the UPDATE below has a row to
                    ' change.
                    If Sys.objHazCommonDB.OpenArraySet(strSQL, objArraysetEx2) Then
                        If objArraysetEx2.DefField("CountOfRec").Value(-1) = 0 Then
                            strSQL = "INSERT INTO CompatibleExplosives (Group1, Group2) " & _
                                     "VALUES ('" & Replace(CStr(flxGrid.Rows(intRow).HeaderCell.Value), "'", "''") & "', '" & Replace(flxGrid.Columns(intCol).HeaderText, "'", "''") & "')"
                            Sys.objHazCommonDB.ExecuteSQL(strSQL)
                        End If
                    End If

                    strSQL = "UPDATE CompatibleExplosives SET "
                    Select Case m_intCompType
                        Case 1
                            strSQL = strSQL & "CompatibleCFR = '" & Replace(CStr(flxGrid.Rows(intRow).Cells(intCol).Value), "'", "''") & "' "
                    End Select
                    strSQL = strSQL & "WHERE Group1 = '" & Replace(CStr(flxGrid.Rows(intRow).HeaderCell.Value), "'", "''") & "' " & _
                             "AND Group2 = '" & Replace(flxGrid.Columns(intCol).HeaderText, "'", "''") & "'"
                    Sys.objHazCommonDB.ExecuteSQL(strSQL)
                End If
            Next intCol
            intColStart = intColStart + 1
        Next intRow
    End Sub

    Private Sub flxGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxGrid.CellDoubleClick
        Dim objSetComp As frmSetComp
        Dim ListItem As ListViewItem

        ' Header clicks give an index of -1 and are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Exit Sub
        End If

        objSetComp = New frmSetComp
        ListItem = Nothing
        ' The dialog opens on the cell's current code and hands the chosen one back in CompType.
        objSetComp.CompType = CStr(flxGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        objSetComp.Text = "Set Compatability for " & flxGrid.Rows(e.RowIndex).HeaderCell.Value & " and " & flxGrid.Columns(e.ColumnIndex).HeaderText
        objSetComp.Explosive = True
        objSetComp.ShowDialog()
        ' Mono starts an edit on the double-click; ended here, it can't write its old text over the value.
        flxGrid.EndEdit()
        flxGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = objSetComp.CompType
        ' Swapping the indexes gives the mirrored cell, the same pair seen from the other group;
        ' this holds only because the grid is square with matching order.
        flxGrid.Rows(e.ColumnIndex).Cells(e.RowIndex).Value = objSetComp.CompType
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Dim objArraysetEx As Arrayset = Nothing
        Dim strExGroup As String
        Dim clmExGroup As DataGridViewColumn
        Dim rowAdd As DataGridViewRow = Nothing

        m_intCompType = 1
        m_blnLoading = True

        With flxGrid
            ' One row per distinct last character of Class among explosive entries whose Class
            ' starts with 1.
            strSQL = "SELECT Right(Class,1) As ExGroup FROM HazMat " + _
                     "WHERE HazMat.Explosive <> 0 AND Left(Class,1) = '1' " + _
                            "AND Regtype = " & m_intCompType & " " + _
                     "GROUP BY Right(Class,1)"
            If Sys.objHazCommonDB.OpenArraySet(strSQL, objArraysetEx) Then
                If Not objArraysetEx.IsEmptySet Then
                    objArraysetEx.MoveFirst()
                    While Not objArraysetEx.EOF
                        strExGroup = objArraysetEx.DefField("ExGroup").Value()

                        clmExGroup = New DataGridViewColumn
                        clmExGroup.HeaderText = strExGroup
                        clmExGroup.Width = 33
                        clmExGroup.CellTemplate = New DataGridViewTextBoxCell
                        clmExGroup.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                        clmExGroup.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        flxGrid.Columns.Add(clmExGroup)

                        ' Each group adds a column and a row at the same index, so row i's header
                        ' equals column i's header, which the mirroring in LoadGrid and the
                        ' double-click relies on.
                        rowAdd = New DataGridViewRow
                        rowAdd.CreateCells(flxGrid)
                        flxGrid.Rows.Add(rowAdd)
                        flxGrid.Rows(flxGrid.Rows.Count - 1).HeaderCell.Value = strExGroup
                        flxGrid.Rows(flxGrid.Rows.Count - 1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        objArraysetEx.MoveNext()
                    End While
                End If
            End If
        End With
        ' Must follow the loop, since it walks the finished grid.
        LoadGrid()

        ' Maximising raises Resize, which lays out the grid and buttons.
        WindowState = FormWindowState.Maximized

        Me.m_blnLoading = False
    End Sub

    Private Sub LoadGrid()
        Dim strSQL As String
        Dim objArraysetEx As Arrayset = Nothing
        Dim intColStart As Integer
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intRows As Integer
        Dim intCols As Integer

        strSQL = "SELECT * FROM CompatibleExplosives " + _
                 "ORDER BY Group1, Group2"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, objArraysetEx) Then
            With objArraysetEx
                ' Same upper-half walk as SaveGrid; each visited cell and its mirror are cleared,
                ' then the whole record set is scanned for its pair. With an empty set the cells
                ' are left untouched.
                intRows = flxGrid.Rows.Count - 1
                intCols = flxGrid.Columns.Count - 1
                If Not .IsEmptySet Then
                    intColStart = 0
                    For intRow = 0 To intRows
                        For intCol = intColStart To intCols
                            flxGrid.Rows(intRow).Cells(intCol).Value = ""
                            flxGrid.Rows(intCol).Cells(intRow).Value = ""
                            .MoveFirst()
                            Do Until .EOF

                                ' Each cell looks through every record for the one whose Group1
                                ' and Group2 equal its headers, so records of groups no longer
                                ' listed, or in another order, are passed over. Under Option
                                ' Compare Text the match ignores case.
                                If flxGrid.Rows(intRow).HeaderCell.Value = .DefField("Group1").Value() And _
                                   flxGrid.Columns(intCol).HeaderText = .DefField("Group2").Value() Then

                                    Select Case m_intCompType
                                        Case 1
                                            flxGrid.Rows(intRow).Cells(intCol).Value = .DefField("CompatibleCFR").Value()
                                            ' Copying to the mirrored cell keeps the grid
                                            ' symmetric, though each pair has only one record.
                                            flxGrid.Rows(intCol).Cells(intRow).Value = .DefField("CompatibleCFR").Value()
                                    End Select

                                End If
                                .MoveNext()
                            Loop
                        Next intCol
                        intColStart = intColStart + 1
                    Next intRow
                End If
            End With
        End If
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The grid keeps its left margin on both sides and leaves the button height free below;
        ' Max stops a negative size in a very small window.
        flxGrid.Width = Max(ClientSize.Width - flxGrid.Left * 2, 0)
        flxGrid.Height = Max(ClientSize.Height - flxGrid.Top - cmdSave.Height, 0)
        cmdSave.Top = flxGrid.Top + flxGrid.Height
        cmdCancel.Top = flxGrid.Top + flxGrid.Height
        ' Save ends at the centre line and Cancel starts there; with a client width of 800 and a
        ' Save width of 75, Save sits at 325 and Cancel at 400.
        cmdSave.Left = (ClientSize.Width \ 2) - cmdSave.Width
        cmdCancel.Left = ClientSize.Width \ 2
    End Sub
 
End Class
