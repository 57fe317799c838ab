' Edits a symmetric grid of hazardous-material classes against each other, one transport mode
' (ground, air, rail or vessel) at a time. Form_Load builds one row and one matching column for
' each distinct class from the Hazmat table, then LoadGrid fills the cells from the Compatible
' table. Each pair is stored once, for the upper triangle with the row class as Class1, and is
' mirrored into the lower triangle on load and on edit. Switching mode saves the shown mode
' through SaveGrid before m_intCompType changes and the grid reloads; Save does the same and
' closes.
Option Compare Text
Option Strict Off
Option Explicit On

Public Class frmCompatability
	Inherits System.Windows.Forms.Form
#Region "Code"

    ''' <summary>
    ''' Mode codes kept in m_intCompType; each selects one of the Ground, Air, Rail or Vessel
    ''' columns of Compatible in SaveGrid.
    ''' </summary>
    Private Const pGROUND As Integer = 1
    Private Const pAIR As Integer = 2
    Private Const pRAIL As Integer = 3
    Private Const pVESSEL As Integer = 4
    ''' <summary>
    ''' Mode whose values the grid currently holds; SaveGrid writes to that mode's column, so this
    ''' must change only after the save.
    ''' </summary>
    Private m_intCompType As Integer
    ''' <summary>
    ''' While true, SaveGrid returns at once, so nothing is written while Form_Load builds and fills
    ''' the grid.
    ''' </summary>
    Private m_blnLoading As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. a'b becomes
    ''' a''b; concatenating first turns Nothing into empty text.
    ''' </summary>
    Private Function SqlQuote(ByVal vValue As Object) As String
        SqlQuote = Replace(vValue & "", "'", "''")
    End Function

    ''' <summary>
    ''' Walks the upper triangle, blanking each cell and its mirror, and fills both when the current
    ''' record's Class1 and Class2 match the row and column headers. The cursor moves only on a
    ''' match, so this depends on the Class1, Class2 sort order following the grid's order of rows
    ''' and columns. The column read comes from the checked option button, not from m_intCompType.
    ''' </summary>
    Private Sub LoadGrid()

        Dim sSql As String
        Dim rsTemp As CommonDBLayer.Arrayset
        Dim t, u As Integer
        Dim I, X, Y As Integer

        sSql = "SELECT * FROM Compatible ORDER BY Class1, Class2"
        If ProjectMain.Sys.objHazCommonDB.OpenArraySet(sSql, rsTemp) Then
            With rsTemp
                ' The grid is square, with row k and column k for the same class, so
                ' Rows.Item(u).Cells(t) is the mirror of cell (t, u).
                Y = flxGrid.Rows.Count - 1
                X = flxGrid.ColumnCount - 1

                If Not .IsEmptySet Then
                    t = 0
                    I = 0
                    .MoveFirst()

                    Do Until t > Y
                        u = I
                        Do Until u > X
                            flxGrid.Rows.Item(t).Cells(u).Value = ""
                            flxGrid.Rows.Item(u).Cells(t).Value = ""
                            If Not .EOF Then
                                ' Under Option Compare Text this header comparison ignores case.
                                If flxGrid.Rows.Item(t).HeaderCell.Value = .DefField("Class1").Value(-1) And flxGrid.Columns.Item(u).HeaderText = .DefField("Class2").Value(-1) Then
                                    If optGround.Checked Then
                                        flxGrid.Rows.Item(t).Cells(u).Value = .DefField("Ground").Value(-1)
                                        flxGrid.Rows.Item(u).Cells(t).Value = .DefField("Ground").Value(-1)
                                    ElseIf optRail.Checked Then
                                        flxGrid.Rows.Item(t).Cells(u).Value = .DefField("Rail").Value(-1)
                                        flxGrid.Rows.Item(u).Cells(t).Value = .DefField("Rail").Value(-1)
                                    ElseIf optAir.Checked Then
                                        flxGrid.Rows.Item(t).Cells(u).Value = .DefField("Air").Value(-1)
                                        flxGrid.Rows.Item(u).Cells(t).Value = .DefField("Air").Value(-1)
                                    ElseIf optVessel.Checked Then
                                        flxGrid.Rows.Item(t).Cells(u).Value = .DefField("Vessel").Value(-1)
                                        flxGrid.Rows.Item(u).Cells(t).Value = .DefField("Vessel").Value(-1)
                                    End If
                                    .MoveNext()
                                End If
                            End If
                            u = u + 1
                        Loop
                        I = I + 1
                        t = t + 1
                    Loop
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes the grid into the column for m_intCompType. That column is first blanked in every
    ''' Compatible record; then each non-empty cell of the upper triangle, diagonal included,
    ''' updates its Class1/Class2 record or inserts one. The lower triangle is never read, so it
    ''' relies on mirrored cells matching.
    ''' </summary>
    Private Sub SaveGrid()

        Dim l As Integer
        Dim u, l2, y As Integer
        Dim rsTemp As CommonDBLayer.Arrayset
        Dim sSql As String

        If m_blnLoading Then Exit Sub

        sSql = "UPDATE Compatible SET "
        Select Case m_intCompType
            Case pGROUND
                sSql = sSql & "Ground = '' "
            Case pAIR
                sSql = sSql & "Air = '' "
            Case pRAIL
                sSql = sSql & "Rail = '' "
            Case pVESSEL
                sSql = sSql & "Vessel = '' "
        End Select
        ' Blanking first lets a pair emptied in the grid lose its value without any delete, since
        ' empty cells are skipped below.
        ProjectMain.Sys.objHazCommonDB.ExecuteSQL(sSql)

        l2 = flxGrid.Rows.Count - 1
        u = flxGrid.Columns.Count - 1

        l = 0
        ' intStart rises with the row, so row l starts at column l; e.g. row 0 covers columns 0 to
        ' u and row 3 covers 3 to u.
        Dim intStart As Integer = 0
        Do Until l > l2 'Rows
            For y = intStart To u 'Columns
                If Len(Trim(flxGrid.Rows.Item(l).Cells(y).Value)) > 0 Then
                    sSql = "SELECT Count(*) As CountOfRec FROM Compatible WHERE Class1 = '" & SqlQuote(flxGrid.Rows.Item(l).HeaderCell.Value) & "' AND Class2 = '" & SqlQuote(flxGrid.Columns.Item(y).HeaderText) & "'"
                    If ProjectMain.Sys.objHazCommonDB.OpenArraySet(sSql, rsTemp) Then
                        ' A new record gets the cell value only in the current mode's column and
                        ' empty text in the other three.
                        If rsTemp.DefField("CountOfRec").Value(-1) = 0 Then
                            sSql = "INSERT INTO Compatible (Class1, Class2, Ground, Air, Rail, Vessel) VALUES ('" & SqlQuote(flxGrid.Rows.Item(l).HeaderCell.Value) & "', '" & SqlQuote(flxGrid.Columns.Item(y).HeaderText) & "', '" & SqlQuote(IIf(m_intCompType = pGROUND, flxGrid.Rows.Item(l).Cells(y).Value, "")) & "', '" & SqlQuote(IIf(m_intCompType = pAIR, flxGrid.Rows.Item(l).Cells(y).Value, "")) & "', '" & SqlQuote(IIf(m_intCompType = pRAIL, flxGrid.Rows.Item(l).Cells(y).Value, "")) & "', '" & SqlQuote(IIf(m_intCompType = pVESSEL, flxGrid.Rows.Item(l).Cells(y).Value, "")) & "')"
                            ProjectMain.Sys.objHazCommonDB.ExecuteSQL(sSql)
                        Else
                            sSql = "UPDATE Compatible SET "
                            Select Case m_intCompType
                                Case pGROUND
                                    sSql = sSql & "Ground = '" & SqlQuote(flxGrid.Rows.Item(l).Cells(y).Value) & "' "
                                Case pAIR
                                    sSql = sSql & "Air = '" & SqlQuote(flxGrid.Rows.Item(l).Cells(y).Value) & "' "
                                Case pRAIL
                                    sSql = sSql & "Rail = '" & SqlQuote(flxGrid.Rows.Item(l).Cells(y).Value) & "' "
                                Case pVESSEL
                                    sSql = sSql & "Vessel = '" & SqlQuote(flxGrid.Rows.Item(l).Cells(y).Value) & "' "
                            End Select
                            sSql = sSql & "WHERE Class1 = '" & SqlQuote(flxGrid.Rows.Item(l).HeaderCell.Value) & "' AND Class2 = '" & SqlQuote(flxGrid.Columns.Item(y).HeaderText) & "'"
                            ProjectMain.Sys.objHazCommonDB.ExecuteSQL(sSql)
                        End If
                    End If
                End If
            Next y
            intStart = intStart + 1
            l = l + 1
        Loop

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Closes without saving the shown mode; modes left earlier through the option buttons were
    ''' already saved.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' Disabling the form blocks input during the many SQL statements SaveGrid runs.
        Me.Enabled = False
        Call SaveGrid()
        Me.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens frmSetComp preloaded with the cell's value, then writes the chosen value to the cell
    ''' and its mirror. Keeping both halves equal lets SaveGrid's upper-triangle pass see the edit
    ''' whichever half was clicked.
    ''' </summary>
    Private Sub flxGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxGrid.CellDoubleClick
        Dim frmTemp As New frmSetComp
        frmTemp.CompType = flxGrid.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value
        frmTemp.Text = "Set Compatability for " & flxGrid.Rows.Item(e.RowIndex).HeaderCell.Value & " and " & flxGrid.Columns.Item(e.ColumnIndex).HeaderText
        frmTemp.Explosive = False
        frmTemp.ShowDialog()
        ' Mono starts an edit on the double-click; ended here, it can't write its old text over the value.
        flxGrid.EndEdit()
        flxGrid.Rows.Item(e.RowIndex).Cells(e.ColumnIndex).Value = frmTemp.CompType
        flxGrid.Rows.Item(e.ColumnIndex).Cells(e.RowIndex).Value = frmTemp.CompType
    End Sub

    ''' <summary>
    ''' Builds the grid from distinct Hazmat classes, skipping blank ones and any whose text occurs
    ''' within the NONE, ORM-D, FORBIDDEN, COMBUSTIBLE list, then fills it through LoadGrid.
    ''' </summary>
    Private Sub Form_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim sSql As String
        Dim rsTemp As CommonDBLayer.Arrayset
        Dim sClass As String
        Dim sClass2 As String
        Dim colX As DataGridViewColumn
        Dim rowX As DataGridViewRow = Nothing

        m_blnLoading = True

        ' LoadGrid reads the option buttons rather than this field, so values appear only if one
        ' of them is checked.
        m_intCompType = pGROUND

        With flxGrid
            sSql = "SELECT Class As ClassDOT FROM Hazmat GROUP BY Class ORDER BY Class"

            If ProjectMain.Sys.objHazCommonDB.OpenArraySet(sSql, rsTemp) Then
                If Not rsTemp.IsEmptySet Then
                    rsTemp.MoveFirst()

                    Do Until rsTemp.EOF
                        If InStr("NONE,ORM-D,FORBIDDEN,COMBUSTIBLE", UCase(rsTemp.DefField("ClassDOT").Value(-1))) = 0 And Len(Trim(rsTemp.DefField("ClassDOT").Value(-1))) > 0 Then
                            sClass = rsTemp.DefField("ClassDOT").Value(-1)
                            ' A trailing non-digit is dropped, e.g. 2.1A becomes 2.1, so lettered
                            ' variants share one row and column.
                            If Strings.Right(sClass, 1) < "0" Or Strings.Right(sClass, 1) > "9" Then
                                sClass = Strings.Left(sClass, Len(sClass) - 1)
                            End If

                            colX = New DataGridViewColumn()
                            colX.HeaderText = sClass
                            colX.Width = 33
                            colX.CellTemplate = New DataGridViewTextBoxCell()
                            colX.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                            colX.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            flxGrid.Columns.Add(colX)

                            rowX = New DataGridViewRow()
                            rowX.CreateCells(flxGrid)
                            flxGrid.Rows.Add(rowX)
                            flxGrid.Rows.Item(flxGrid.Rows.Count - 1).HeaderCell.Value = sClass
                            flxGrid.Rows.Item(flxGrid.Rows.Count - 1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            rsTemp.MoveNext()

                            ' Skips following records that reduce to the same class, e.g. 2.1
                            ' after 2.1A, so each class is added once. The first different record
                            ' is left for the outer loop, which applies the exclusion list to it.
                            Do Until rsTemp.EOF
                                sClass2 = rsTemp.DefField("ClassDOT").Value(-1)
                                If Len(Trim(sClass2)) > 0 Then
                                    If Strings.Right(sClass2, 1) < "0" Or Strings.Right(sClass2, 1) > "9" Then
                                        sClass2 = Strings.Left(sClass2, Len(sClass2) - 1)
                                    End If
                                    If sClass2 <> sClass Then Exit Do
                                End If
                                rsTemp.MoveNext()
                            Loop
                        Else
                            rsTemp.MoveNext()
                        End If
                    Loop
                End If
            End If
        End With

        Call LoadGrid()

        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        m_blnLoading = False

    End Sub

    Private Sub Form_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Keeps equal margins on both sides and never a negative size; e.g. client width 800 with
        ' flxGrid.Left 8 gives width 784.
        flxGrid.Width = Utility.Max(ClientSize.Width - (flxGrid.Left * 2), 0)
        flxGrid.Height = Utility.Max(ClientSize.Height - flxGrid.Top - cmdSave.Height, 0)
        cmdSave.Top = flxGrid.Top + flxGrid.Height
        cmdCancel.Top = flxGrid.Top + flxGrid.Height
        ' Save ends and Cancel starts at the middle; e.g. width 800 with a 75-wide Save puts Save
        ' at 325 and Cancel at 400.
        cmdSave.Left = (ClientSize.Width \ 2) - cmdSave.Width
        cmdCancel.Left = ClientSize.Width \ 2
    End Sub

    Private Sub optAir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAir.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Saves under the old mode before m_intCompType changes; the other three option handlers
        ' keep the same order.
        Call SaveGrid()
        m_intCompType = pAIR
        Call LoadGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub optGround_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optGround.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call SaveGrid()
        m_intCompType = pGROUND
        Call LoadGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub optRail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRail.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call SaveGrid()
        m_intCompType = pRAIL
        Call LoadGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub optVessel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optVessel.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call SaveGrid()
        m_intCompType = pVESSEL
        Call LoadGrid()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


#End Region

End Class
