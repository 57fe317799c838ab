' Builds the grids shown on the reference control's tab pages from the grid definitions stored for
' the current table, together with each grid's Add, Copy, Open, Delete and Print buttons. For each
' grid definition row it creates a DataGridView, adds its columns, and composes the FROM, WHERE,
' ORDER BY and field-list text that the grid's data query uses. Per-grid results go into two
' shared tables: arrGridProp holds the controls and display flags and is appended to, while
' arrMasterGrids is rebuilt with one row per grid holding the query parts and column metadata. The
' grid and button Tags carry the arrMasterGrids row index so the shared event handlers can find
' their grid. The ByRef size arguments are widened to the lowest and rightmost grid edges, and the
' container step runs once all grids exist.
Imports CommonDBLayer
Imports SharedFunctions
Imports System.IO

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' lngMaxHeight and lngMaxWidth are only ever raised here, never lowered, so the caller must
    ''' seed them with the extent already used by other controls before calling.
    ''' </summary>
    Private Sub SetupUDFGrids(ByRef lngMaxHeight As Long, ByRef lngMaxWidth As Long)
        '********************************************************************************
        'Description: The purpose of this method is to find out which grids exists and
        '   create them both in the side array
        '   Note: this method also calculates where the next control can go
        'Returns: None
        '********************************************************************************

        Dim intColType As DataGridViewContentAlignment
        ' OpenSQL results are used as two-dimensional arrays indexed (row, column), with the last
        ' row index read through UBound(…, 1); Nothing stands for an empty result.
        Dim rsAddLinks As Object = Nothing
        Dim rsTemp2 As Object = Nothing
        Dim rsGrid As Object = Nothing
        Dim rsGridField As Object = Nothing
        Dim rsParentLinks As Object = Nothing
        Dim rsDirectLinks As Object = Nothing
        Dim rsIndirectLinks As Object = Nothing
        Dim rsChildTables As Object = Nothing
        Dim rsTemp As Object = Nothing

        ' Cursor-style result used only for grids flagged as UDF grids; rows are walked with
        ' MoveFirst, EOF and MoveNext and addressed by AbsolutePosition.
        Dim arrGridFields As CommonDBLayer.Arrayset = Nothing

        Dim grdNew As DataGridView
        Dim cmdAdd As Button
        Dim cmdReplicate As Button
        Dim cmdOpen As Button
        Dim cmdDelete As Button
        Dim cmdPrint As Button
        Dim colGrid As DataGridViewColumn
        Dim tabParent As TabPage

        ' Holds the last row index of rsGrid, not a count, so a single grid gives 0.
        Dim intGrdCount As Integer
        Dim intLoadGrid As Integer
        Dim intCounter As Integer
        Dim intFldCount As Integer
        Dim intLastField As Integer
        Dim intLastLink As Integer
        Dim intLastParent As Integer
        Dim intLastCol As Integer
        Dim intCurTab As Integer
        Dim intCL As Integer
        Dim i As Integer
        Dim intJoinPos As Integer
        Dim intColSize As Integer

        ' Stays True unless the field is shown through a two-row link lookup, in which case the
        ' linked display column replaces the field from the child table.
        Dim bolMainColumn As Boolean
        Dim strSortField As String = ""
        Dim strSortOrder As String = ""
        Dim strSQL As String
        Dim strJoin As String
        Dim strLabel As String
        Dim strOrderBy As String
        Dim strMasterTable As String
        Dim strAlias As String
        Dim strLinkAlias As String
        Dim strText1 As String
        ' Comma-separated list of table-qualified fields for the grid's query, built in column
        ' order with a trailing ", " trimmed once all fields are added.
        Dim strTempFields As String
        ' WHERE text collected as conditions each followed by " AND ", so new conditions can be
        ' appended without checking what came before.
        Dim strWhere2 As String

        strText1 = ""
        ' arrMasterGrids is rebuilt on every call, while arrGridProp is not cleared and keeps
        ' growing.
        arrMasterGrids = Nothing

        '*********************************
        'Find all grid names and properties in that Container_tab
        strSQL = "SELECT RefGrids.Grid_ID" & _
            ", RefGrids.Grid_Name" & _
            ", RefGrids.Child_Tab_LinkID" & _
            ", RefGrids.GridTop" & _
            ", RefGrids.GridLeft" & _
            ", RefGrids.GridHeight" & _
            ", RefGrids.GridWidth" & _
            ", RefGrids.GridTab" & _
            ", RefGrids.GridViewOnly" & _
            ", RefParent.Tablename" & _
            ", RefParent.Tab_LinkID" & _
            ", RefGrids.DefWhereClause" & _
            ", RefGrids.Container_Col_ID" & _
            ", RefGrids.Container_Tab" & _
            ", RefColumn.CType" & _
            ", RefGrids.GridHideAdd" & _
            ", RefGrids.GridHideReplicate" & _
            ", RefGrids.GridHideDelete" & _
            ", RefGrids.GridHidePrint" & _
            ", RefGrids.UDFGrid" & _
            ", RefGrids.ResizeField" & _
            ", RefGrids.DistanceFromBottom" & _
            ", RefColumn.UDFTABS" & _
            ", RefColumn.UDFTABSPERROW" & _
            ", RefGrids.GridEdit" & _
            " FROM (RefGrids" & _
            " INNER JOIN RefParent" & _
            " ON RefGrids.CHILD_TAB_LINKID = RefParent.TAB_LINKID)" & _
            " LEFT JOIN REFCOLUMN ON (RefGrids.CONTAINER_COL_ID = REFCOLUMN.COL_ID)" & _
            " AND (RefGrids.TAB_LINKID = REFCOLUMN.TAB_LINKID)" & _
            " WHERE RefGrids.Tab_LinkID = " & TableNumber & " "
        If AllowMove = False Then
            ' Without move permission, only grids with no flag or with exactly the custom hidden
            ' flag are loaded; doubling single quotes keeps the flag text inside the SQL string
            ' literal.
            strSQL = strSQL & "AND (RefGrids.Flags Is Null OR RefGrids.Flags = '' OR RefGrids.Flags = '" & Replace(CustomHiddenFlags, "'", "''") & "')"
        End If
        ' Ordering by GridTab loads grids tab by tab, and the loop index becomes each grid's row
        ' in arrMasterGrids.
        strSQL = strSQL & "ORDER BY RefGrids.GridTab"

        ' On a failed query nothing is built and arrMasterGrids stays Nothing.
        If Not objRefCommonDB.OpenSQL(strSQL, rsGrid, Nothing, False) = True Then
            Exit Sub
        End If
        ' When no grid is defined, neither the grid loop nor the container step runs.
        If IsNothing(rsGrid) = False Then
            intGrdCount = UBound(rsGrid, 1)
            ' One row per grid with 16 slots (0 to 15), filled at the end of each iteration.
            ReDim arrMasterGrids(intGrdCount, 15)
            '*********************************
            'Loop through all grids in that container tab
            For intLoadGrid = 0 To intGrdCount
                ' intCounter is the last row index after AddRow, so each grid writes to the row
                ' just appended; it differs from intLoadGrid whenever arrGridProp already held
                ' rows before this call.
                arrGridProp = Utility.AddRow(arrGridProp, 22)
                intCounter = UBound(arrGridProp, 1)
                ' Each flag is normalised to "Y" or "N"; any value other than "Y" becomes "N".
                arrGridProp(intCounter, 0) = IIf(Utility.CC(rsGrid(intLoadGrid, 8)) = "Y", "Y", "N")
                ' GridTab is stored one-based in the definition; the zero-based value matches the
                ' TabPages index used below.
                arrGridProp(intCounter, 1) = rsGrid(intLoadGrid, 7) - 1
                arrGridProp(intCounter, 2) = rsGrid(intLoadGrid, 3)
                ' Left is converted to pixels here, while Top in slot 2 is stored as read from the
                ' definition.
                arrGridProp(intCounter, 3) = Utility.Twips2Pixel(rsGrid(intLoadGrid, 4))
                arrGridProp(intCounter, 4) = UCase(rsGrid(intLoadGrid, 1))
                arrGridProp(intCounter, 5) = IIf(Utility.CC(rsGrid(intLoadGrid, 15)) = "Y", "Y", "N")
                arrGridProp(intCounter, 6) = IIf(Utility.CC(rsGrid(intLoadGrid, 16)) = "Y", "Y", "N")
                arrGridProp(intCounter, 7) = IIf(Utility.CC(rsGrid(intLoadGrid, 17)) = "Y", "Y", "N")
                arrGridProp(intCounter, 8) = IIf(Utility.CC(rsGrid(intLoadGrid, 18)) = "Y", "Y", "N")
                arrGridProp(intCounter, 9) = IIf(Utility.CC(rsGrid(intLoadGrid, 19)) = "Y", "Y", "N")
                arrGridProp(intCounter, 10) = IIf(Utility.CC(rsGrid(intLoadGrid, 20)) = "Y", "Y", "N")
                arrGridProp(intCounter, 11) = Utility.Twips2Pixel(rsGrid(intLoadGrid, 21))
                arrGridProp(intCounter, 12) = "Y"
                ' Slots 19 to 21 copy the container column's type and its tab layout numbers from
                ' the LEFT JOIN, which gives no values when the grid has no container column.
                arrGridProp(intCounter, 19) = Utility.CC(rsGrid(intLoadGrid, 14))
                arrGridProp(intCounter, 20) = Utility.NC(rsGrid(intLoadGrid, 22))
                arrGridProp(intCounter, 21) = Utility.NC(rsGrid(intLoadGrid, 23))
                ' pGRIDTABADJUST is a column index of rsGrid defined elsewhere in the class; its
                ' flag is normalised like the others.
                arrGridProp(intCounter, 22) = IIf(Utility.CC(rsGrid(intLoadGrid, pGRIDTABADJUST)) = "Y", "Y", "N")

                '*******************************
                'Add column definitions
                strTempFields = ""
                strWhere2 = ""

                ' The grid's default WHERE clause is the first condition, written with a trailing
                ' " AND " so later conditions can follow it.
                If Len(Utility.CC(rsGrid(intLoadGrid, 11))) > 0 Then
                    strWhere2 = Utility.CC(rsGrid(intLoadGrid, 11)) & " AND "
                End If

                strOrderBy = ""
                rsChildTables = Nothing
                rsTemp = Nothing

                ' strJoin starts as the bare child table name; each parent link wraps it in a
                ' parenthesised INNER JOIN below, so its final value is a full FROM clause.
                strMasterTable = rsGrid(intLoadGrid, 9)
                strJoin = rsGrid(intLoadGrid, 9)

                ' The sort field and order returned here are stored per grid in arrMasterGrids
                ' slots 7 and 8.
                CommonRef.GetDBSpecific(objRefCommonDB, intDBType, rsGrid(intLoadGrid, 2), strSortField, strSortOrder)

                grdNew = New DataGridView

                ' Every grid shares the same handlers; they tell grids apart through the grid's
                ' Tag, set to intLoadGrid further down.
                AddHandler grdNew.ColumnHeaderMouseClick, AddressOf Grid_ColumnClick
                AddHandler grdNew.DoubleClick, AddressOf Grid_DoubleClick
                AddHandler grdNew.GotFocus, AddressOf Grid_GotFocus
                AddHandler grdNew.KeyDown, AddressOf Grid_KeyDown
                AddHandler grdNew.MouseDown, AddressOf Grid_MouseDown
                AddHandler grdNew.MouseUp, AddressOf Grid_MouseUp
                AddHandler grdNew.MouseMove, AddressOf Grid_MouseMove
                AddHandler grdNew.CellBeginEdit, AddressOf Grid_BeginEdit
                AddHandler grdNew.CellEndEdit, AddressOf Grid_EndEdit
                AddHandler grdNew.CellEnter, AddressOf Grid_CellEnter
                AddHandler grdNew.CellLeave, AddressOf Grid_CellLeave
                AddHandler grdNew.Enter, AddressOf Grid_Enter
                AddHandler grdNew.Leave, AddressOf Grid_Leave
                ' All grids share one context menu.
                grdNew.ContextMenuStrip = GridAttr

                ' Slot 13 keeps the grid object so later code can reach the control from its
                ' arrGridProp row.
                arrGridProp(intCounter, 13) = grdNew
                grdNew.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                grdNew.SelectionMode = DataGridViewSelectionMode.CellSelect
                grdNew.EditMode = DataGridViewEditMode.EditOnKeystroke
                grdNew.MultiSelect = False
                ' Rows are not added or deleted through the grid itself; the Add and Delete
                ' buttons created below handle that.
                grdNew.AllowUserToAddRows = False
                grdNew.AllowUserToDeleteRows = False
                grdNew.AllowUserToResizeColumns = True
                grdNew.AllowUserToResizeRows = False
                grdNew.AllowUserToOrderColumns = False
                grdNew.RowHeadersVisible = False
                grdNew.RowHeadersWidth = 25

                grdNew.BorderStyle = BorderStyle.Fixed3D
                grdNew.CellBorderStyle = DataGridViewCellBorderStyle.Single
                grdNew.GridColor = System.Drawing.SystemColors.ButtonFace
                With grdNew
                    ' The name follows the arrGridProp row, while the Tag follows the
                    ' arrMasterGrids row.
                    .Name = "flexGrid" & CStr(intCounter)
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    ' The grid lives on the tab page given by GridTab, converted to a zero-based
                    ' index.
                    tabParent = tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1))
                    tabParent.Controls.Add(grdNew)
                    .Visible = True
                    .Rows.Clear()
                    .Columns.Clear()
                    ' A hidden first column is always added, so data columns start at index 1 and
                    ' metadata row i in arrMasterGrids slot 9 describes grid column i + 1.
                    colGrid = New DataGridViewColumn()
                    colGrid.HeaderText = "Sys Row ID"
                    ' The narrowest width a column takes (a width below MinimumWidth throws); it is hidden anyway.
                    colGrid.Width = colGrid.MinimumWidth
                    colGrid.Visible = False
                    colGrid.CellTemplate = New DataGridViewTextBoxCell()
                    colGrid.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                    grdNew.Columns.Add(colGrid)
                    ' Position comes from the definition in twips and is converted to pixels; size
                    ' is set after the buttons exist because it depends on their height.
                    .Top = Utility.Twips2Pixel(rsGrid(intLoadGrid, 3))
                    .Left = Utility.Twips2Pixel(rsGrid(intLoadGrid, 4))
                End With

                ' Each button is placed on the same tab page as its grid, and its Tag holds the
                ' arrMasterGrids row so the click handler knows which grid to act on.
                cmdAdd = New Button
                cmdAdd.UseVisualStyleBackColor = True
                tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1)).Controls.Add(cmdAdd)

                With cmdAdd
                    ' Add is hidden for view-only grids and when the definition hides Add.
                    .Visible = (Utility.CC(arrGridProp(intCounter, 0)) <> "Y") And (arrGridProp(intCounter, 5) <> "Y")
                    .AutoSize = False
                    ' Only the size is set on the buttons here; their Left and Top are not
                    ' assigned in this method.
                    .Height = Utility.Twips2Pixel(345)
                    .Width = Utility.Twips2Pixel(855)
                    .Text = "Add"
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    ' The icon is read from an embedded resource and Silver is made transparent,
                    ' so the bitmap's silver background blends with the button face.
                    Dim ss As Stream = Me.GetType.Assembly.GetManifestResourceStream("TorviLin.NEW.BMP")
                    Dim img As Bitmap = New Bitmap(ss)
                    img.MakeTransparent(Color.Silver)
                    .Image = img
                    .ImageAlign = ContentAlignment.MiddleLeft
                    .TextAlign = ContentAlignment.MiddleRight
                    .Tag = intLoadGrid
                    AddHandler .Click, AddressOf GridNew_Click

                End With

                arrGridProp(intCounter, 14) = cmdAdd

                cmdReplicate = New Button
                cmdReplicate.UseVisualStyleBackColor = True
                tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1)).Controls.Add(cmdReplicate)
                With cmdReplicate
                    ' Copy is hidden in every case where Add is hidden, and also when the
                    ' definition hides Copy.
                    .Visible = (Utility.CC(arrGridProp(intCounter, 0)) <> "Y") And (arrGridProp(intCounter, 6) <> "Y") And (arrGridProp(intCounter, 5) <> "Y")
                    .AutoSize = False
                    .Height = Utility.Twips2Pixel(345)
                    .Width = Utility.Twips2Pixel(855)
                    .Text = "Copy"
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    Dim ss As Stream = Me.GetType.Assembly.GetManifestResourceStream("TorviLin.Replicate.bmp")
                    Dim img As Bitmap = New Bitmap(ss)
                    img.MakeTransparent(Color.Silver)
                    .Image = img
                    .ImageAlign = ContentAlignment.MiddleLeft
                    .TextAlign = ContentAlignment.MiddleRight
                    .Tag = intLoadGrid
                    AddHandler .Click, AddressOf GridReplicate_Click
                End With

                arrGridProp(intCounter, 15) = cmdReplicate

                cmdOpen = New Button
                cmdOpen.UseVisualStyleBackColor = True
                tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1)).Controls.Add(cmdOpen)
                With cmdOpen
                    ' Open is hidden only for view-only grids; there is no separate hide flag for
                    ' it.
                    .Visible = (Utility.CC(arrGridProp(intCounter, 0)) <> "Y")
                    .AutoSize = False
                    .Height = Utility.Twips2Pixel(345)
                    .Width = Utility.Twips2Pixel(855)
                    .Text = "Open"
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    Dim ss As Stream = Me.GetType.Assembly.GetManifestResourceStream("TorviLin.Open.bmp")
                    Dim img As Bitmap = New Bitmap(ss)
                    img.MakeTransparent(Color.Silver)
                    .Image = img
                    .ImageAlign = ContentAlignment.MiddleLeft
                    .TextAlign = ContentAlignment.MiddleRight
                    .Tag = intLoadGrid
                    AddHandler .Click, AddressOf GridOpen_Click

                End With

                arrGridProp(intCounter, 16) = cmdOpen

                cmdDelete = New Button
                cmdDelete.UseVisualStyleBackColor = True
                tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1)).Controls.Add(cmdDelete)
                With cmdDelete
                    ' Delete is hidden for view-only grids and when the definition hides Delete.
                    .Visible = (Utility.CC(arrGridProp(intCounter, 0)) <> "Y") And (arrGridProp(intCounter, 7) <> "Y")
                    .AutoSize = False
                    .Height = Utility.Twips2Pixel(345)
                    .Width = Utility.Twips2Pixel(855)
                    .Text = "Delete"
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    Dim ss As Stream = Me.GetType.Assembly.GetManifestResourceStream("TorviLin.DELETE.BMP")
                    Dim img As Bitmap = New Bitmap(ss)
                    img.MakeTransparent(Color.Silver)
                    .Image = img
                    .ImageAlign = ContentAlignment.MiddleLeft
                    .TextAlign = ContentAlignment.MiddleRight
                    .Tag = intLoadGrid
                    AddHandler .Click, AddressOf GridDelete_Click

                End With

                arrGridProp(intCounter, 17) = cmdDelete

                cmdPrint = New Button
                cmdPrint.UseVisualStyleBackColor = True
                tabReference.TabPages(CInt(rsGrid(intLoadGrid, 7) - 1)).Controls.Add(cmdPrint)
                With cmdPrint
                    ' Print is hidden for view-only grids and when the definition hides Print.
                    .Visible = (Utility.CC(arrGridProp(intCounter, 0)) <> "Y") And (arrGridProp(intCounter, 8) <> "Y")
                    .AutoSize = False
                    .Height = Utility.Twips2Pixel(345)
                    .Width = Utility.Twips2Pixel(855)
                    .Text = "Print"
                    .Font = Utility.CreateFont("Microsoft Sans Serif", 8.25, False, False, False)
                    Dim ss As Stream = Me.GetType.Assembly.GetManifestResourceStream("TorviLin.PRINT.BMP")
                    Dim img As Bitmap = New Bitmap(ss)
                    img.MakeTransparent(Color.Silver)
                    .Image = img
                    .ImageAlign = ContentAlignment.MiddleLeft
                    .TextAlign = ContentAlignment.MiddleRight
                    .Tag = intLoadGrid
                    AddHandler .Click, AddressOf GridPrint_Click

                End With

                arrGridProp(intCounter, 18) = cmdPrint

                ' Editable grids give up a strip for the button row: height is the stored height,
                ' or 1500 twips when zero, less the button height and 3 pixels.
                If Utility.CC(arrGridProp(intCounter, 0)) <> "Y" Then
                    grdNew.Height = IIf(Utility.NC(rsGrid(intLoadGrid, 5)) = 0, Utility.Twips2Pixel(1500), Utility.Twips2Pixel(rsGrid(intLoadGrid, 5))) - cmdAdd.Height - 3
                    grdNew.Width = IIf(Utility.NC(rsGrid(intLoadGrid, 6)) = 0, Utility.Twips2Pixel(1500), Utility.Twips2Pixel(rsGrid(intLoadGrid, 6)))
                    ' With Top 100, Height 200 and a button height of 23, the test compares 323
                    ' plus a 150-twip margin against the current maximum and, if that is larger,
                    ' stores 323 plus a 300-twip margin.
                    If grdNew.Top + grdNew.Height + cmdAdd.Height + Utility.Twips2Pixel(150) > lngMaxHeight Then _
                         lngMaxHeight = grdNew.Top + grdNew.Height + cmdAdd.Height + Utility.Twips2Pixel(300)

                Else
                    ' View-only grids have no button row, so a zero height or width makes the grid
                    ' fill its tab page in that direction.
                    grdNew.Height = IIf(Utility.NC(rsGrid(intLoadGrid, 5)) = 0, tabParent.Height, Utility.Twips2Pixel(rsGrid(intLoadGrid, 5)))
                    grdNew.Width = IIf(Utility.NC(rsGrid(intLoadGrid, 6)) = 0, tabParent.Width, Utility.Twips2Pixel(rsGrid(intLoadGrid, 6)))

                    If grdNew.Top + grdNew.Height > lngMaxHeight Then _
                        lngMaxHeight = grdNew.Top + grdNew.Height
                End If

                ' The Tag is the index of this grid's row in arrMasterGrids.
                grdNew.Tag = intLoadGrid

                ' The width maximum tracks the rightmost grid edge, with no margin added.
                If grdNew.Left + grdNew.Width > lngMaxWidth Then _
                    lngMaxWidth = grdNew.Left + grdNew.Width

                ' Grids flagged as UDF grids take their columns straight from the field
                ' definitions, with no joins, no sort and no select list; each metadata row is
                ' filled with fixed values.
                If rsGrid(intLoadGrid, 19) = "Y" Then
                    strSQL = "SELECT CSize, SLabel, Column_ref FROM RefGridsFields WHERE RefGridsFields.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                    "RefGridsFields.Grid_ID = " & rsGrid(intLoadGrid, 0) & " " & _
                    "ORDER BY RefGridsFields.Column_ref"
                    ' A failed field query leaves the method at once: grids already added stay on
                    ' their tab pages and the container step is skipped.
                    If Not objRefCommonDB.OpenArraySet(strSQL, arrGridFields) Then Exit Sub
                    ' The metadata array is sized from ArrayCount and addressed by
                    ' AbsolutePosition, so each field row lands at its cursor position.
                    ReDim rsTemp(arrGridFields.ArrayCount, 9)
                    With arrGridFields
                        If Not .IsEmptySet Then
                            .MoveFirst()
                            While Not .EOF
                                ' UDF columns are recorded as type "C", not editable, with the
                                ' label stored in slot 7 where linked grids store the qualified
                                ' field name.
                                rsTemp(arrGridFields.AbsolutePosition, 0) = "C"
                                rsTemp(arrGridFields.AbsolutePosition, 1) = "N"
                                rsTemp(arrGridFields.AbsolutePosition, 2) = 0
                                rsTemp(arrGridFields.AbsolutePosition, 3) = arrGridFields.DefField("Column_Ref").Value
                                rsTemp(arrGridFields.AbsolutePosition, 5) = ""
                                rsTemp(arrGridFields.AbsolutePosition, 6) = "A"
                                rsTemp(arrGridFields.AbsolutePosition, 4) = ""
                                rsTemp(arrGridFields.AbsolutePosition, 7) = arrGridFields.DefField("SLabel").Value
                                rsTemp(arrGridFields.AbsolutePosition, 8) = False
                                colGrid = New DataGridViewColumn()
                                colGrid.HeaderText = arrGridFields.DefField("SLabel").Value
                                ' A width of 5 pixels or less hides the column instead of showing
                                ' a sliver.
                                colGrid.Width = Utility.Twips2Pixel(arrGridFields.DefField("CSize").Value)
                                If colGrid.Width <= 5 Then _
                                    colGrid.Visible = False
                                colGrid.CellTemplate = New DataGridViewTextBoxCell()
                                colGrid.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                                grdNew.Columns.Add(colGrid)
                                .MoveNext()
                            End While

                        End If
                    End With

                Else

                    ' Reads the linking columns on the current table for this grid; the next query
                    ' reads the matching child-table columns, and both are ordered by Col_ID so
                    ' row i of each describes the same link.
                    strSQL = "SELECT RefParent.TableName, RefColumn.CName FROM RefGridsLink, RefColumn, RefParent WHERE RefGridsLink.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                        "RefGridsLink.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                        "RefColumn.Tab_LinkID = " & TableNumber & " AND " & _
                        "RefColumn.Col_ID = RefGridsLink.Col_ID AND " & _
                            "RefParent.Tab_LinkID = RefColumn.Tab_LinkID ORDER BY RefGridsLink.Col_ID"

                    If Not objRefCommonDB.OpenSQL(strSQL, rsParentLinks, Nothing, False) Then Exit Sub

                    strSQL = "SELECT RefParent.TableName, RefColumn.CName FROM RefGridsLink, RefColumn, RefParent WHERE RefGridsLink.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                        "RefGridsLink.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                        "RefColumn.Tab_LinkID = " & rsGrid(intLoadGrid, 2) & " AND " & _
                        "RefColumn.Col_ID = RefGridsLink.Child_Col_ID AND " & _
                            "RefParent.Tab_LinkID = RefColumn.Tab_LinkID ORDER BY RefGridsLink.Col_ID"

                    If Not objRefCommonDB.OpenSQL(strSQL, rsDirectLinks, Nothing, False) Then Exit Sub
                    rsChildTables = Nothing

                    If IsNothing(rsParentLinks) = False Then
                        intLastLink = UBound(rsParentLinks, 1)
                        ' One row per link pairing the parent column name with the child column
                        ' name, both trimmed and upper-cased; it is stored in arrMasterGrids slot
                        ' 6.
                        ReDim rsChildTables(intLastLink, 1)
                        For i = 0 To intLastLink
                            rsChildTables(i, 0) = Trim(UCase(rsParentLinks(i, 1)))
                            rsChildTables(i, 1) = Trim(UCase(rsDirectLinks(i, 1)))
                            ' A second link to a parent table already joined is merged into that
                            ' join's ON clause. With strJoin "CHILD", a link P.ID = CHILD.PID
                            ' gives "(CHILD INNER JOIN P ON P.ID = CHILD.PID)"; a further link P.X
                            ' = CHILD.Y finds "INNER JOIN P", then the first ")" after it, and
                            ' inserts " AND P.X = CHILD.Y" before that bracket.
                            intJoinPos = InStr(strJoin, "INNER JOIN " & rsParentLinks(i, 0))
                            If intJoinPos = 0 Then
                                strJoin = "(" & strJoin & " INNER JOIN " & rsParentLinks(i, 0) & " ON " & rsParentLinks(i, 0) & "." & rsParentLinks(i, 1) & " = " & rsDirectLinks(i, 0) & "." & rsDirectLinks(i, 1) & ")"
                            Else
                                intJoinPos = InStr(intJoinPos, strJoin, ")")
                                strJoin = Strings.Left(strJoin, intJoinPos - 1) & " AND " & rsParentLinks(i, 0) & "." & rsParentLinks(i, 1) & " = " & rsDirectLinks(i, 0) & "." & rsDirectLinks(i, 1) & Mid(strJoin, intJoinPos)
                            End If
                        Next
                    End If

                    ' Field rows come back in Column_ref order, which sets the grid's column
                    ' order; result columns 0 to 15 are indexed by position in the code below.
                    strSQL = "SELECT RefParent.TableName, RefColumn.CName, RefGridsFields.CSize, RefGridsFields.SLabel, " & _
                        "RefGridsFields.Sort, RefColumn.CType, RefGridsFields.Link, RefGridsFields.Child_Col_ID, RefGridsFields.Column_Ref, " & _
                        "RefColumn.InclTime, RefColumn.CDecDigits, RefColumn.CustomFormat, RefColumn.Visible, RefColumn.Enabled, RefColumn.CProp, RefColumn.cCombo " & _
                        "FROM RefGridsFields, RefColumn, RefParent WHERE RefGridsFields.Tab_LinkID = " & CStr(TableNumber) & " AND " & _
                        "RefGridsFields.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                        "RefColumn.Tab_LinkID = " & rsGrid(intLoadGrid, 2) & " AND " & _
                        "RefColumn.Col_ID = RefGridsFields.Child_Col_ID AND " & _
                        "RefParent.Tab_LinkID = RefColumn.Tab_LinkID " & _
                        "ORDER BY RefGridsFields.Column_ref"

                    If Not objRefCommonDB.OpenSQL(strSQL, rsGridField, Nothing, False) Then Exit Sub

                    If IsNothing(rsGridField) = False Then
                        intLastField = UBound(rsGridField, 1)
                        ReDim rsTemp(intLastField, 9)
                        For intFldCount = 0 To intLastField
                            bolMainColumn = True
                            intColType = DataGridViewContentAlignment.MiddleLeft
                            ' This alignment is reset below from either the linked display
                            ' column's type or the field's own type; types A, S and N are
                            ' right-aligned.
                            If InStr("A|S|N", rsGridField(intFldCount, 5)) > 0 Then intColType = DataGridViewContentAlignment.MiddleRight
                            ' A linked field shows a value looked up in another table instead of
                            ' the child table's own column.
                            If Utility.CC(rsGridField(intFldCount, 6)) = "Y" Then
                                '*********************************
                                'Add links by column ref
                                strSQL = "SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, RefParent.DefWhereClause, 'A' As TempOrder FROM RefGridsFields, RefParent, RefColumn WHERE RefGridsFields.Link_Tab_LinkID = RefParent.Tab_LinkID AND RefGridsFields.Link_Tab_LinkID = RefColumn.Tab_LinkID AND RefGridsFields.Link_Col_ID = RefColumn.Col_ID AND RefGridsFields.Tab_LinkID = " & TableNumber & " AND " & _
                                         "RefGridsFields.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                                         "RefGridsFields.Child_Col_ID = " & rsGridField(intFldCount, 7) & " AND " & _
                                         "RefGridsFields.Column_Ref = " & rsGridField(intFldCount, 8) & " " & _
                                         "UNION " & _
                                         "SELECT RefParent.Tablename, RefColumn.CName, RefColumn.CType, RefParent.DefWhereClause, 'B' As TempOrder " & _
                                            "FROM RefGridsFields, RefParent, RefColumn " & _
                                            "WHERE RefGridsFields.Link_Tab_LinkID = RefParent.Tab_LinkID AND " & _
                                            "RefGridsFields.Link_Tab_LinkID = RefColumn.Tab_LinkID AND " & _
                                            "RefGridsFields.Link_Disp_Col_ID = RefColumn.Col_ID AND " & _
                                            "RefGridsFields.Tab_LinkID = " & TableNumber & " AND " & _
                                            "RefGridsFields.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                                            "RefGridsFields.Child_Col_ID = " & rsGridField(intFldCount, 7) & " AND " & _
                                            "RefGridsFields.Column_Ref = " & rsGridField(intFldCount, 8) & " " & _
                                            "ORDER BY TempOrder"

                                If Not objRefCommonDB.OpenSQL(strSQL, rsIndirectLinks, Nothing, False) Then Exit Sub
                                If IsNothing(rsIndirectLinks) = False Then
                                    ' Link handling runs only when exactly two rows come back;
                                    ' with any other count the field falls through to the
                                    ' main-column path.
                                    If UBound(rsIndirectLinks, 1) = 1 Then
                                        bolMainColumn = False
                                        strAlias = Utility.WF2(rsIndirectLinks(0, 0), intDBType)
                                        ' strAlias starts as the linked table name and is read
                                        ' afterwards as the name under which the linked table was
                                        ' joined, so later references to that table use it.
                                        CommonRef.Add2Joins(intDBType, Utility.WF2(rsGridField(intFldCount, 0), intDBType), Utility.WF2(rsGridField(intFldCount, 1), intDBType), strAlias, Utility.WF2(rsIndirectLinks(0, 1), intDBType), strJoin, strWhere2, True, "", "")
                                        strLinkAlias = strAlias

                                        ' When the join gave the linked table an alias, references
                                        ' in its default WHERE clause are moved to the alias:
                                        ' table CUST joined as CUST1 turns "CUST.ACTIVE='Y'" into
                                        ' "CUST1.ACTIVE='Y'", with the whole clause upper-cased.
                                        If Len(Trim(Utility.CC(rsIndirectLinks(0, 3)))) > 0 And UCase(rsIndirectLinks(0, 0)) <> UCase(strAlias) Then
                                            rsIndirectLinks(0, 3) = Replace(UCase(rsIndirectLinks(0, 3)), UCase(rsIndirectLinks(0, 0)) & ".", UCase(strAlias) & ".")
                                        End If

                                        rsIndirectLinks(0, 0) = strAlias
                                        rsIndirectLinks(1, 0) = strAlias

                                        ' The grid shows the linked display column, qualified by
                                        ' the alias, in place of the child table's field.
                                        strText1 = rsIndirectLinks(1, 0) & "." & rsIndirectLinks(1, 1)
                                        strTempFields = strTempFields & strText1 & ", "

                                        ' Sort code "A" adds an ascending and "D" a descending
                                        ' ORDER BY term; any other value leaves the field out of
                                        ' the sort.
                                        Select Case Utility.CC(rsGridField(intFldCount, 4))
                                            Case "A"
                                                strOrderBy = strOrderBy & rsIndirectLinks(1, 0) & "." & rsIndirectLinks(1, 1) & " ASC, "
                                            Case "D"
                                                strOrderBy = strOrderBy & rsIndirectLinks(1, 0) & "." & rsIndirectLinks(1, 1) & " DESC, "
                                        End Select

                                        ' The linked table's default WHERE clause is added to the
                                        ' grid's conditions with a trailing " AND ".
                                        If Len(Trim(Utility.CC(rsIndirectLinks(0, 3)))) > 0 Then _
                                            strWhere2 = strWhere2 & Utility.CC(rsIndirectLinks(0, 3)) & " AND "

                                        'Add links by AddLink table
                                        strSQL = "SELECT RefAddLinks.Parent_Col_ID, RefParent.TableName, RefColumn.CName FROM RefAddLinks, RefParent, RefColumn WHERE RefAddLinks.Tab_LinkID = " & CStr(TableNumber) & " AND RefAddLinks.Col_ID = " & _
                                         rsGridField(intFldCount, 7) & " AND " & _
                                         "RefAddLinks.Grid_ID = " & rsGrid(intLoadGrid, 0) & " AND " & _
                                         "RefAddLinks.LinkType = 'H' AND RefParent.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND " & _
                                         "RefColumn.Tab_LinkID = RefAddLinks.Link_Tab_LinkID AND RefColumn.Col_ID = RefAddLinks.Link_Col_ID " & _
                                         "ORDER BY RefAddLinks.Column_Ref"
                                        If objRefCommonDB.OpenSQL(strSQL, rsAddLinks, Nothing, False) Then
                                            If IsNothing(rsAddLinks) = False Then
                                                intLastParent = UBound(rsAddLinks, 1)
                                                For intCurTab = 0 To intLastParent
                                                    'Get the parent table name from the primary key on the parent table
                                                    'to join with the child column ref in the grid definition
                                                    intLastCol = UBound(rsGridField, 1)
                                                    For intCL = 0 To intLastCol
                                                        ' Looks up the child-table column name for the extra
                                                        ' link's Parent_Col_ID so it can be joined to the
                                                        ' linked table's column.
                                                        strSQL = "SELECT CName FROM RefColumn WHERE Tab_LinkID = " & rsGrid(intLoadGrid, 2) & " AND " & _
                                                            "Col_ID = " & rsAddLinks(intCurTab, 0)
                                                        If objRefCommonDB.OpenSQL(strSQL, rsTemp2, Nothing, False) Then
                                                            If IsNothing(rsTemp2) = False Then
                                                                strAlias = strLinkAlias
                                                                ' The join goes against the alias already used for
                                                                ' the linked table, and the alias it returns
                                                                ' replaces the table name in rsAddLinks.
                                                                CommonRef.Add2Joins(intDBType, Utility.WF2(rsGridField(intFldCount, 0), intDBType), Utility.WF2(rsTemp2(0, 0), intDBType), strAlias, Utility.WF2(rsAddLinks(intCurTab, 2), intDBType), strJoin, strWhere2, False, Utility.WF2(rsAddLinks(intCurTab, 1), intDBType), "")
                                                                rsAddLinks(intCurTab, 1) = strAlias
                                                            End If
                                                        End If
                                                        Exit For
                                                    Next
                                                Next
                                            End If
                                        End If

                                        ' For linked fields alignment follows the type of the
                                        ' displayed linked column, not the child table's field.
                                        intColType = DataGridViewContentAlignment.MiddleLeft
                                        If InStr("A|S|N", rsIndirectLinks(1, 2)) > 0 Then
                                            intColType = DataGridViewContentAlignment.MiddleRight
                                        End If
                                    End If
                                End If
                            Else
                                intColType = DataGridViewContentAlignment.MiddleLeft
                                If InStr("A|S|N", rsGridField(intFldCount, 5)) > 0 Then
                                    intColType = DataGridViewContentAlignment.MiddleRight
                                End If
                            End If

                            If bolMainColumn = True Then
                                strText1 = rsGridField(intFldCount, 0) & "." & rsGridField(intFldCount, 1)
                                strTempFields = strTempFields & strText1 & ", "

                                Select Case Utility.CC(rsGridField(intFldCount, 4))
                                    Case "A"
                                        strOrderBy = strOrderBy & rsGridField(intFldCount, 0) & "." & rsGridField(intFldCount, 1) & " ASC, "
                                    Case "D"
                                        strOrderBy = strOrderBy & rsGridField(intFldCount, 0) & "." & rsGridField(intFldCount, 1) & " DESC, "
                                End Select
                            End If

                            ' A zero width falls back to 67 pixels; widths of 5 pixels or less
                            ' hide the column further down.
                            intColSize = Utility.Twips2Pixel(rsGridField(intFldCount, 2))
                            intColSize = IIf(intColSize = 0, 67, intColSize)

                            strLabel = Utility.CC(rsGridField(intFldCount, 3))
                            ' An empty label falls back to the child column name.
                            strLabel = IIf(Len(strLabel) = 0, rsGridField(intFldCount, 1), strLabel)

                            ' Metadata slots: 0 type, 1 InclTime, 2 child column id, 3 column ref,
                            ' 4 number format, 5 custom format, 6 "A", 7 qualified field as
                            ' selected, 8 editable, 9 combo flag.
                            rsTemp(intFldCount, 0) = rsGridField(intFldCount, 5)
                            rsTemp(intFldCount, 1) = rsGridField(intFldCount, 9)
                            rsTemp(intFldCount, 2) = rsGridField(intFldCount, 7)
                            rsTemp(intFldCount, 3) = rsGridField(intFldCount, 8)
                            rsTemp(intFldCount, 5) = rsGridField(intFldCount, 11)
                            rsTemp(intFldCount, 6) = "A"
                            rsTemp(intFldCount, 7) = strText1
                            ' A cell is editable only when the column is visible, enabled and has
                            ' property "E".
                            rsTemp(intFldCount, 8) = (rsGridField(intFldCount, 12) = "Y") And (rsGridField(intFldCount, 13) = "Y") And (rsGridField(intFldCount, 14) = "E")
                            rsTemp(intFldCount, 9) = rsGridField(intFldCount, 15)
                            rsTemp(intFldCount, 4) = ""

                            ' Numeric types with decimal digits get a fixed format: 2 digits gives
                            ' "0.00"; otherwise slot 4 stays empty.
                            If InStr("NAS", rsGridField(intFldCount, 5)) > 0 And Utility.NC(rsGridField(intFldCount, 10)) > 0 Then
                                rsTemp(intFldCount, 4) = "0." & StrDup(CInt(rsGridField(intFldCount, 10)), "0")
                            End If

                            ' Editable columns get an editor column by type, a plain text editor
                            ' or numeric editor when the combo flag is "N" and a combo column
                            ' otherwise; unknown types fall back to a plain text column.
                            If rsTemp(intFldCount, 8) Then
                                Select Case rsGridField(intFldCount, 5).ToString
                                    Case "C"
                                        If rsTemp(intFldCount, 9) = "N" Then
                                            colGrid = New GridTextColumn()
                                        Else
                                            colGrid = New GridComboColumn()
                                        End If
                                    Case "D"
                                        colGrid = New GridDateColumn()
                                    Case "N", "S", "A"
                                        If rsTemp(intFldCount, 9) = "N" Then
                                            colGrid = New GridNumericColumn()
                                        Else
                                            colGrid = New GridComboColumn()
                                        End If
                                    Case Else
                                        colGrid = New DataGridViewColumn()
                                        colGrid.CellTemplate = New DataGridViewTextBoxCell()
                                        ' The editable flag is cleared so the metadata matches the
                                        ' plain column actually added.
                                        rsTemp(intFldCount, 8) = False
                                End Select
                            Else
                                colGrid = New DataGridViewColumn()
                                colGrid.CellTemplate = New DataGridViewTextBoxCell()
                                rsTemp(intFldCount, 8) = False
                            End If

                            colGrid.HeaderText = strLabel
                            colGrid.Width = intColSize
                            If intColSize <= 5 Then _
                                colGrid.Visible = False
                            colGrid.DefaultCellStyle.Alignment = intColType
                            colGrid.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                            grdNew.Columns.Add(colGrid)
                        Next

                        ' Every field appends one entry to the list, so the list is never empty at
                        ' this point and dropping the last two characters removes only the
                        ' trailing ", ".
                        strTempFields = Strings.Left(strTempFields, Len(strTempFields) - 2)
                        If strOrderBy <> "" Then strOrderBy = Strings.Left(strOrderBy, Len(strOrderBy) - 2)
                        ' Only this path trims the trailing " AND " from the WHERE text.
                        If Strings.Right(strWhere2, 5) = " AND " Then strWhere2 = Strings.Left(strWhere2, Len(strWhere2) - 5)
                    End If
                End If

                ' Slot map: 0 child table link id, 1 master table, 2 FROM clause, 3 WHERE, 4 ORDER
                ' BY, 5 field list, 6 link column pairs, 7 and 8 sort field and order, 9 column
                ' metadata, 10 raw default WHERE, 11 one-based tab, 12 container tab, 13 flag
                ' starting False, 14 UDF flag, 15 grid id.
                arrMasterGrids(intLoadGrid, 1) = strMasterTable
                arrMasterGrids(intLoadGrid, 2) = strJoin
                arrMasterGrids(intLoadGrid, 3) = strWhere2
                arrMasterGrids(intLoadGrid, 10) = Utility.CC(rsGrid(intLoadGrid, 11))
                arrMasterGrids(intLoadGrid, 4) = strOrderBy
                arrMasterGrids(intLoadGrid, 5) = strTempFields
                arrMasterGrids(intLoadGrid, 6) = rsChildTables
                arrMasterGrids(intLoadGrid, 7) = strSortField
                arrMasterGrids(intLoadGrid, 8) = strSortOrder
                arrMasterGrids(intLoadGrid, 0) = rsGrid(intLoadGrid, 2)
                arrMasterGrids(intLoadGrid, 9) = rsTemp
                arrMasterGrids(intLoadGrid, 11) = rsGrid(intLoadGrid, 7)
                arrMasterGrids(intLoadGrid, 12) = rsGrid(intLoadGrid, 13)
                arrMasterGrids(intLoadGrid, 13) = False
                arrMasterGrids(intLoadGrid, 14) = rsGrid(intLoadGrid, 19)
                arrMasterGrids(intLoadGrid, 15) = rsGrid(intLoadGrid, 0)

            Next

            ' Runs once after every grid and its buttons exist, receiving the full grid result,
            ' the properties table and the height maximum reached so far.
            SetUDFContainersGrid(rsGrid, arrGridProp, lngMaxHeight)

        End If

    End Sub

End Class
