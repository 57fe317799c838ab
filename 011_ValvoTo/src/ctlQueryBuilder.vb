' Hosts a query designer in which the user moves fields from a tree (treeFields) into a display
' grid (flxSelect) and a filter grid (flxWhere). Each grid is mirrored by a Collection of
' clsSelect or clsWhere items, where item i (1-based) stands for grid row i-1, so adds, removes,
' moves and dialog edits update both sides. Those collections, together with the field metadata in
' objQBFields, feed CommonQuery.BuildSQLString to run, show, export or hand back the query. Saved
' queries are stored and loaded through objQBCommonDB, metadata comes from objRefCommonDB, and
' query results come from objSWCommonDB. The host sets the public fields, then calls Init, and
' hears back through the CommandExit and FillParentTitle events; in SearchOnly mode the display
' grid is hidden and the main result is the filter handed back in SQLWhere.
Option Strict Off
Option Explicit On

Imports CommonDBLayer
Imports ValvoTo.CommonQuery

Public Class ctlQueryBuilder

    Const pACCESS As Integer = 0
    Const pORACLE As Integer = 1
    Const pSQLSERVER As Integer = 2


    ''' <summary>
    ''' Column indexes of flxSelect, matching the column order SetupFlexGrids creates: field name,
    ''' then title.
    ''' </summary>
    Const pFLXSELECTFIELDNAME As Integer = 0
    Const pFLXSELECTTITLE As Integer = 1

    ''' <summary>
    ''' Column indexes of flxWhere as built in SetupFlexGrids: begin-group mark, field name,
    ''' condition, value, link and end-group mark; pFLXFILTERMAXCOLS is the count of those six
    ''' columns.
    ''' </summary>
    Const pFLXFILTERBEGINGROUP As Integer = 0
    Const pFLXFILTERFIELDNAME As Integer = 1
    Const pFLXFILTEROPERATION As Integer = 2
    Const pFLXFILTERVALUE As Integer = 3
    Const pFLXFILTEROPERATOR As Integer = 4
    Const pFLXFILTERENDGROUP As Integer = 5
    Const pFLXFILTERMAXCOLS As Integer = 6

    ''' <summary>
    ''' Passed on to BuildSQLString, RestSelect, SaveSelect, SaveWhere and the export and filter
    ''' dialogs.
    ''' </summary>
    Public intDBType As Integer

    ''' <summary>
    ''' Three connections with separate roles: objSWCommonDB runs the built query and goes to the
    ''' result, export and filter dialogs; objRefCommonDB supplies field metadata, the SQL build and
    ''' the combo lookup in mnuFilterProperties; objQBCommonDB loads and stores saved queries.
    ''' </summary>
    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objQBCommonDB As CommonDBLayer.clsCommonDBLayer

    ''' <summary>
    ''' Passed to every CommonQuery call and to each dialog, so it must be set before Init.
    ''' </summary>
    Public TableNumber As Long

    ''' <summary>
    ''' Name and row ID of the current saved query, written only through the QueryID setter and
    ''' handed to frmSaveQuery.
    ''' </summary>
    Dim m_strQueryID As String = ""
    Dim m_lngQueryRowID As Long = 0
    ''' <summary>
    ''' Read by Init, ValidSQL, the resize handlers and the save and restore calls, so it must be
    ''' set before Init and left alone afterwards.
    ''' </summary>
    Public SearchOnly As Boolean
    ''' <summary>
    ''' Hides the apply-filter button pair in SearchOnly mode; in full mode Init hides that pair
    ''' anyway.
    ''' </summary>
    Public SearchOnlyAndHideApplyFilter As Boolean

    ''' <summary>
    ''' SQLFrom goes into BuildSQLString in BuildSearchSQL and cmdSQL; SQLWhere receives the built
    ''' filter in BuildSearchSQL just before CommandExit is raised.
    ''' </summary>
    Public SQLFrom As String
    Public SQLWhere As String
    Public LevelToShow As CommonQuery.LevelType
    Public CrystalReportsFormatted As Boolean

    ''' <summary>
    ''' CommandExit is raised by the Exit button and after a successful BuildSearchSQL;
    ''' FillParentTitle carries the title the host should show, from Init and the QueryID setter.
    ''' </summary>
    Event CommandExit()
    Event FillParentTitle(v_strTitle As String)

    Public HelpFile As String
    ''' <summary>
    ''' cmdHelp is shown only when this is above 0.
    ''' </summary>
    Public QBContextID As Long

    ''' <summary>
    ''' Init passes its negation to BuildQBFields, in the argument that cmdSortAlpha sets True and
    ''' cmdSortTab sets False.
    ''' </summary>
    Public DefaultToTabOrder As Boolean

    ''' <summary>
    ''' Starting filter supplied by the host, read by every SQL build and by the export dialog.
    ''' </summary>
    Public WhereClause As String
    ''' <summary>
    ''' MaxRows and WildChar are only passed to frmFilterFields; Flags goes to frmFilterFields and
    ''' to SaveSelect.
    ''' </summary>
    Public MaxRows As Long
    Public WildChar As String
    Public Flags As String

    ''' <summary>
    ''' Passed to every BuildQBFields call.
    ''' </summary>
    Public CustomHiddenFlags As String


    ''' <summary>
    ''' Defaults to True in the constructor; passed to BuildSQLString and frmFileOutput.
    ''' </summary>
    Public UseWhereForJoins As Boolean

    ''' <summary>
    ''' Field metadata keyed by tree node Tag; rebuilt by Init and both sort buttons, and looked up
    ''' by the FieldID that each select and where item keeps.
    ''' </summary>
    Dim objQBFields As Collection
    ''' <summary>
    ''' Properties row of the loaded saved query, or row 0; QueryName reads its RowID, and it is
    ''' handed to SaveSelect and frmQuery.
    ''' </summary>
    Dim m_arsQBProperties As Arrayset


    ''' <summary>
    ''' Dirty flag read by OK2Exit; edits set it, and new, restore and save clear it.
    ''' </summary>
    Dim m_blnModified As Boolean

    ''' <summary>
    ''' Splitter helpers; SplitOn is True only between mouse-down and mouse-up on the matching bar.
    ''' </summary>
    Dim spVSet As New VSplit
    Dim spHSet As New HSplit

    ''' <summary>
    ''' Name of the last of the three controls to get focus; it routes the toolbar Properties and
    ''' Delete buttons and starts as treeFields.
    ''' </summary>
    Dim pstrLastGridName As String


    ''' <summary>
    ''' Item i of each collection matches grid row i-1, which is why removals use row index + 1.
    ''' </summary>
    Dim colWhere As New Collection
    Dim colSelect As New Collection

    ''' <summary>
    ''' Press point for drag detection, reset to 0 on mouse-up; a 0 in either value prevents a drag
    ''' from starting.
    ''' </summary>
    Dim pintLastX As Integer
    Dim pintLastY As Integer
    ''' <summary>
    ''' pbolDragging is True from drag start until mouse-up, and m_objDraggedControl holds the drag
    ''' source, whose Name each drop target checks.
    ''' </summary>
    Dim pbolDragging As Boolean

    Dim m_objDraggedControl As Object


    ''' <summary>
    ''' Base title set by Init; used in message boxes and, with the query name added, in
    ''' FillParentTitle.
    ''' </summary>
    Dim m_strTitle As String = ""

    ''' <summary>
    ''' Appends the tree's selected field as the last display row, with a matching clsSelect at the
    ''' end of colSelect. The node's Tag serves as the objQBFields key, the row Tag and the FieldID.
    ''' Both grid columns start with the field description, so the title defaults to it.
    ''' </summary>
    Private Sub Add2Select()

        Dim objField As clsQBField
        Dim objSelect As New clsSelect
        Dim rowNew As DataGridViewRow
        If NC(treeFields.SelectedNode.Tag) >= 0 Then
            objField = objQBFields.Item(treeFields.SelectedNode.Tag)


            rowNew = New DataGridViewRow
            rowNew.Height = Math.Max(17, flxSelect.Font.Height + 5)
            rowNew.CreateCells(flxSelect)
            rowNew.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

            rowNew.Cells(0).Value = CC(objField.FieldDesc)
            rowNew.Cells(1).Value = CC(objField.FieldDesc)
            rowNew.Tag = treeFields.SelectedNode.Tag
            flxSelect.Rows.Add(rowNew)

            objSelect.FieldID = treeFields.SelectedNode.Tag
            objSelect.Title = CC(objField.FieldDesc)
            objSelect.FieldName = treeFields.SelectedNode.Text
            objSelect.FieldType = CC(objField.FieldType)
            ' Zero-based position of the new row: with two rows already shown, Rows.Count is 3
            ' after the add, so FieldOrder is 2.
            objSelect.FieldOrder = flxSelect.Rows.Count - 1
            colSelect.Add(objSelect)
            m_blnModified = True

            If flxSelect.SelectedRows.Count > 0 Then
                flxSelect.SelectedRows(0).Selected = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Tells the host whether it may close. With no unsaved changes it returns True at once. No
    ''' returns True and drops the changes; Cancel returns False; Yes opens the save dialog and
    ''' returns False, so the host stays open after saving.
    ''' </summary>
    Public Function OK2Exit() As Boolean
        Dim intRV As Integer
        OK2Exit = True
        If m_blnModified Then

            intRV = MsgBox("Do you wish to save your changes?", MsgBoxStyle.YesNoCancel, m_strTitle)
            If intRV = MsgBoxResult.Yes Then
                SaveQuery()
                OK2Exit = False
            ElseIf intRV = MsgBoxResult.Cancel Then
                OK2Exit = False
            End If
        End If

    End Function
    ''' <summary>
    ''' Appends the selected field as a filter row with only the field name filled; condition, value
    ''' and link stay empty until mnuFilterProperties sets them, and ValidSQL rejects a row whose
    ''' condition is still blank.
    ''' </summary>
    Private Sub Add2Where()

        Dim objField As clsQBField
        Dim rowNew As DataGridViewRow
        Dim objWhere As New clsWhere
        If NC(treeFields.SelectedNode.Tag) >= 0 Then
            objField = objQBFields(treeFields.SelectedNode.Tag)

            With flxWhere
                rowNew = New DataGridViewRow
                rowNew.Height = Math.Max(17, flxWhere.Font.Height + 5)
                rowNew.CreateCells(flxWhere)
                rowNew.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

                rowNew.Cells(1).Value = CC(objField.FieldDesc)
                rowNew.Tag = treeFields.SelectedNode.Tag
                flxWhere.Rows.Add(rowNew)

                objWhere.FieldID = treeFields.SelectedNode.Tag
                objWhere.FieldName = CC(objField.FieldDesc)
                ' Any CheckType other than exactly "Y", including an empty one, is stored as "N".
                objWhere.CheckType = IIf(CC(objField.CheckType) = "Y", "Y", "N")
                objWhere.FieldType = CC(objField.FieldType)
                colWhere.Add(objWhere)
                m_blnModified = True

                If flxWhere.SelectedRows.Count > 0 Then
                    flxWhere.SelectedRows(0).Selected = False
                End If
            End With
        End If

    End Sub


    ''' <summary>
    ''' Validates, builds the SQL so that the filter part lands in the local strWhereClause, copies
    ''' that to SQLWhere, and raises CommandExit so the host can read it. The SQL text returned is
    ''' not kept. When validation fails nothing is raised and SQLWhere keeps its old value.
    ''' </summary>
    Public Sub BuildSearchSQL()
        Dim strSQL As String

        If ValidSQL Then
            Dim strWhereClause As String = WhereClause

            strSQL = CommonQuery.BuildSQLString(intDBType, objRefCommonDB, TableNumber, colSelect, colWhere, objQBFields, , SQLFrom, strWhereClause, CrystalReportsFormatted, , UseWhereForJoins)
            SQLWhere = strWhereClause
            RaiseEvent CommandExit()
        End If
    End Sub

    ''' <summary>
    ''' Hands the current query state to frmFileOutput, which builds its own SQL from the same
    ''' collections; nothing opens when validation fails.
    ''' </summary>
    Private Sub DumpFile()
        If ValidSQL Then
            With New frmFileOutput
                .objSWCommonDB = objSWCommonDB
                .objRefCommonDB = objRefCommonDB
                .objQBFields = objQBFields
                .TableNumber = TableNumber
                .colSelect = colSelect
                .colWhere = colWhere
                .WhereClause = WhereClause
                .UseWhereForJoins = UseWhereForJoins
                .intDBType = intDBType
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Swaps the display item at grid row v_intRow with its neighbour above or below, rebuilds the
    ''' grid from the reordered collection, and renumbers FieldOrder from 0. Moving the first row up
    ''' or the last row down does nothing.
    ''' </summary>
    Private Sub MoveSelect(v_intRow As Integer, v_blnMoveUp As Boolean)
        Dim i As Integer
        Dim intRowStart As Integer
        Dim intRowEnd As Integer
        Dim colNewSelect As New Collection
        Dim rowNew As DataGridViewRow


        If v_intRow = 0 And v_blnMoveUp Then Exit Sub
        If v_intRow = flxSelect.Rows.Count - 1 And Not v_blnMoveUp Then Exit Sub

        intRowStart = flxSelect.SelectedRows(0).Index
        i = 1
        intRowEnd = colSelect.Count
        ' Copies the items into a new collection, adding the pair in swapped order at the swap
        ' point and skipping the extra index. Moving grid row 2 down means 1-based items 3 and 4:
        ' at i = 3 it adds item 4, then item 3, and i jumps to 5. Moving grid row 2 up swaps items
        ' 2 and 3 the same way at i = 2. The early exits keep i + 1 within the collection.
        Do While i <= intRowEnd
            If (i = v_intRow + 1 And Not v_blnMoveUp) Or (i = v_intRow And v_blnMoveUp) Then
                colNewSelect.Add(colSelect.Item(i + 1))
                colNewSelect.Add(colSelect.Item(i))
                i = i + 1
            Else
                colNewSelect.Add(colSelect.Item(i))
            End If
            i = i + 1
        Loop
        colSelect = New Collection
        colSelect = colNewSelect
        colNewSelect = Nothing
        ' Rebuilt rows show FieldName in the first column and Title in the second.
        flxSelect.Rows.Clear()
        For i = 1 To colSelect.Count
            rowNew = New DataGridViewRow
            rowNew.Height = Math.Max(17, flxSelect.Font.Height + 5)
            rowNew.CreateCells(flxSelect)
            rowNew.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
            rowNew.Cells(0).Value = colSelect.Item(i).FieldName
            rowNew.Cells(1).Value = colSelect.Item(i).Title
            rowNew.Tag = colSelect.Item(i).FieldID

            flxSelect.Rows.Add(rowNew)
            colSelect.Item(i).FieldOrder = i - 1
        Next i

        ' Reselects the moved item at its new row, one above or below where the selection started.
        flxSelect.Rows(intRowStart + IIf(v_blnMoveUp, -1, 1)).Selected = True

        m_blnModified = True
    End Sub

    ''' <summary>
    ''' Clears both grids and collections and reloads properties row 0. It asks for confirmation
    ''' only when the display grid has more than one row; with none or one it clears at once.
    ''' </summary>
    Private Sub NewQuery()
        Dim intCount As Integer
        Dim blnContinue As Boolean = True

        If flxSelect.Rows.Count > 1 Then
            blnContinue = (MsgBox("Clear Current Fields?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, IIf(SearchOnly, "Advanced Search", m_strTitle)) = MsgBoxResult.Yes)
        End If
        If blnContinue Then
            flxSelect.Rows.Clear()
            ' The upper bound is read once, so removing item 1 Count times empties the collection.
            For intCount = 1 To colSelect.Count
                colSelect.Remove(1)
            Next intCount
            flxWhere.Rows.Clear()
            For intCount = 1 To colWhere.Count
                colWhere.Remove(1)
            Next intCount

            ' Reloads properties for row 0, the same row Init loads.
            LoadProperties(objQBCommonDB, m_arsQBProperties, 0, TableNumber)
            m_blnModified = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the saved-query picker modally; it gets this control as QBParent, which gives it the
    ''' public RestoreSelect, RestoreWhere, QueryName and QueryID members.
    ''' </summary>
    Private Sub OpenQuery()


        With New frmOpenQuery
            .objQBCommonDB = objQBCommonDB
            .QBParent = Me
            .TableNumber = TableNumber
            .SearchOnly = SearchOnly
            .ShowDialog()
        End With


    End Sub


    ''' <summary>
    ''' Loads the saved properties row, fills colSelect through CommonQuery.RestSelect, rebuilds
    ''' flxSelect from it and clears the modified flag. Of the two restore routines, only this one
    ''' reloads m_arsQBProperties, which QueryName reads.
    ''' </summary>
    Public Sub RestoreSelect(ByVal v_lngQBProp_RowID As Long)

        Dim intCount As Integer
        Dim rowNew As DataGridViewRow
        Dim objSelect As clsSelect

        LoadProperties(objQBCommonDB, m_arsQBProperties, v_lngQBProp_RowID, TableNumber)
        CommonQuery.RestSelect(objQBCommonDB, intDBType, objQBFields, colSelect, v_lngQBProp_RowID, TableNumber, SearchOnly)
        With flxSelect
            .Rows.Clear()
            For intCount = 1 To colSelect.Count
                objSelect = colSelect.Item(intCount)
                rowNew = New DataGridViewRow
                rowNew.Height = Math.Max(17, flxSelect.Font.Height + 5)
                rowNew.CreateCells(flxSelect)
                rowNew.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

                rowNew.Cells(0).Value = objSelect.FieldName
                rowNew.Cells(1).Value = objSelect.Title
                rowNew.Tag = objSelect.FieldID
                flxSelect.Rows.Add(rowNew)
            Next intCount
        End With
        m_blnModified = False
    End Sub

    ''' <summary>
    ''' Fills colWhere from the saved row and rebuilds flxWhere, showing each value the way
    ''' mnuFilterProperties shows it after an edit.
    ''' </summary>
    Public Sub RestoreWhere(ByVal v_lngQBProp_RowID As Long)
        Dim intCount As Integer
        Dim objWhere As clsWhere
        Dim rowNew As DataGridViewRow
        CommonQuery.RestWhere(objQBCommonDB, objQBFields, colWhere, v_lngQBProp_RowID, TableNumber, SearchOnly)
        With flxWhere
            .Rows.Clear()
            For intCount = 1 To colWhere.Count
                objWhere = colWhere.Item(intCount)

                rowNew = New DataGridViewRow

                rowNew.Height = Math.Max(17, flxWhere.Font.Height + 5)
                rowNew.CreateCells(flxWhere)
                rowNew.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
                rowNew.Cells(1).Value = objWhere.FieldName
                rowNew.Cells(2).Value = objWhere.Operation
                rowNew.Cells(4).Value = objWhere.Operator_
                ' Date fields show as short dates; a relative date replaces that display below.
                If objWhere.FieldType = "D" Then
                    rowNew.Cells(3).Value = Format(objWhere.Value, "Short Date")
                Else
                    rowNew.Cells(3).Value = objWhere.Value
                End If
                rowNew.Cells(0).Value = IIf(objWhere.BeginGroup, "(", "")
                rowNew.Cells(5).Value = IIf(objWhere.EndGroup, ")", "")


                ' A relative-date item keeps a number in Value, and the display wraps it by
                ' DateType: DateType "M" with Value 3 shows "Month(3)", and an unrecognised type
                ' shows "Now() + 3".
                If objWhere.CurrDatePlus Then
                    Select Case objWhere.DateType
                        Case "Y"
                            rowNew.Cells(3).Value = "Year(" & objWhere.Value & ")"
                        Case "M"
                            rowNew.Cells(3).Value = "Month(" & objWhere.Value & ")"
                        Case "D"
                            rowNew.Cells(3).Value = "Day(" & objWhere.Value & ")"
                        Case Else
                            rowNew.Cells(3).Value = "Now() + " & objWhere.Value
                    End Select
                End If
                rowNew.Tag = objWhere.FieldID
                flxWhere.Rows.Add(rowNew)
            Next intCount
        End With

        m_blnModified = False
    End Sub


    ''' <summary>
    ''' Opens the save dialog with the current name and row ID once validation passes; through
    ''' QBParent the dialog can reach the public SelectSave and WhereSave routines.
    ''' </summary>
    Private Sub SaveQuery()

        If ValidSQL Then

            With New frmSaveQuery
                .objQBCommonDB = objQBCommonDB
                .QBParent = Me
                .SearchOnly = SearchOnly
                .QueryID = m_strQueryID
                .QueryRowID = m_lngQueryRowID
                .TableNumber = TableNumber
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Validates and builds the SQL, checks how many records it will return, runs it against
    ''' objSWCommonDB and shows the rows in frmQuery. The control stays disabled throughout, and
    ''' every path, including failed validation, ends at ExitRunQuery, which hides the status frame
    ''' and re-enables it.
    ''' </summary>
    Private Sub RunQuery()
        Dim arsRS As Object = Nothing
        Dim strSQL As String
        Dim i As Integer
        Dim pRS As DataGridViewRow
        Dim objSelect As clsSelect
        Dim strMsg As String
        Dim strErrorLog As String = ""
        ' DoEvents lets the disabled state paint before the blocking work starts.
        Me.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        If ValidSQL Then

            ' Centres the status frame: a 400-pixel-high control with a 60-pixel frame puts its
            ' top at 200 - 30 = 170.
            fraStatus.Top = Me.Height / 2 - fraStatus.Height / 2
            fraStatus.Left = Me.Width / 2 - fraStatus.Width / 2
            lblStatus.Text = "Retrieving Data..."
            fraStatus.Visible = True
            System.Windows.Forms.Application.DoEvents()

            ' A local copy, as in BuildSearchSQL, so the built filter does not stay in WhereClause for the next run.
            Dim strWhereClause As String = WhereClause
            strSQL = CommonQuery.BuildSQLString(intDBType, objRefCommonDB, TableNumber, colSelect, colWhere, objQBFields, strErrorLog,,
                strWhereClause, CrystalReportsFormatted, , UseWhereForJoins)

            ' The first open passes strErrorLog where the second open passes strSQL, and the first
            ' cell of its result is read as the record count. A count above 200 asks for
            ' confirmation; a failed open exits without a message.
            If objSWCommonDB.OpenSQL(strErrorLog, arsRS) Then

                If Not IsNothing(arsRS) Then
                    If arsRS(0, 0) > 200 Then
                        strMsg = "There are " & arsRS(0, 0) & " Records to Retrieve!  Continue??"
                        If MsgBox(strMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, m_strTitle) = MsgBoxResult.No Then
                            GoTo ExitRunQuery
                        End If
                    End If
                End If
            Else
                GoTo ExitRunQuery
            End If


            ' ModifySQLForMDB General Utilities to escape Acccess Special Characters inside Paras
            On Error Resume Next
            ' Errors up to the second open are suppressed; if that open fails, Err.Description
            ' shows the last error raised in that span.
            strSQL = CommonQuery.ModifySQLForMDB(objSWCommonDB.DatabaseName, strSQL)
            If objSWCommonDB.OpenSQL(strSQL, arsRS) Then
                On Error GoTo 0
                lblStatus.Text = "Building Grid..."
                System.Windows.Forms.Application.DoEvents()

                ' frmQuery gets the result array, colSelect and the properties row, and runs
                ' modally.
                With New frmQuery
                    .TableNumber = TableNumber
                    .objSWCommonDB = objSWCommonDB
                    .arrData = arsRS
                    .colSelect = colSelect
                    .m_arsQBProperties = m_arsQBProperties

                    .ShowDialog()

                End With

                fraStatus.Visible = False
                System.Windows.Forms.Application.DoEvents()

                ' After the dialog closes, flxSelect is rebuilt from colSelect, the collection
                ' frmQuery was handed, so the grid shows each item's current FieldName and Title.
                flxSelect.Rows.Clear()
                For i = 1 To colSelect.Count
                    objSelect = colSelect.Item(i)

                    pRS = New DataGridViewRow
                    pRS.Height = Math.Max(17, flxSelect.Font.Height + 5)
                    pRS.CreateCells(flxSelect)
                    pRS.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

                    pRS.Cells(0).Value = objSelect.FieldName
                    pRS.Cells(1).Value = objSelect.Title
                    pRS.Tag = objSelect.FieldID
                    flxSelect.Rows.Add(pRS)

                Next i
            Else
                MsgBox(Err.Description)
                On Error GoTo 0
            End If
        End If

ExitRunQuery:
        fraStatus.Visible = False
        Me.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Public entry for saving the display part under cKey; it passes Flags and the properties row
    ''' to CommonQuery.SaveSelect, then clears the modified flag.
    ''' </summary>
    Public Sub SelectSave(ByVal cKey As String, ByRef r_blnQBProp_RowID As Long)
        CommonQuery.SaveSelect(objQBCommonDB, intDBType, m_arsQBProperties, objQBFields, colSelect, cKey, r_blnQBProp_RowID, TableNumber, Flags, SearchOnly)
        m_blnModified = False
    End Sub

    ''' <summary>
    ''' Recreates the columns of both grids; the filter grid's six columns must stay in the order
    ''' the pFLXFILTER constants index, and the display grid's two columns in the pFLXSELECT order.
    ''' </summary>
    Private Sub SetupFlexGrids()

        With flxSelect
            .Columns.Clear()
            .Rows.Clear()

            .RowHeadersWidth = 7

            Dim Col As DataGridViewColumn
            Col = New DataGridViewColumn
            Col.HeaderText = "Display Field Name"
            Col.Width = 167
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "Column Title"
            Col.Width = 167
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

        End With

        With flxWhere
            .Columns.Clear()
            .Rows.Clear()


            .RowHeadersWidth = 7

            Dim Col As DataGridViewColumn
            Col = New DataGridViewColumn
            Col.HeaderText = "B"
            Col.Width = 13
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "Filter Field Name"
            Col.Width = 167
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "Condition"
            Col.Width = 51
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "Value"
            Col.Width = 133
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "Link"
            Col.Width = 50
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

            Col = New DataGridViewColumn
            Col.HeaderText = "E"
            Col.Width = 13
            Col.CellTemplate = New DataGridViewTextBoxCell()
            .Columns.Add(Col)

        End With

    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; each failed check shows a message, selects the
    ''' offending filter row where there is one, and leaves with the default False. Outside
    ''' SearchOnly the display grid needs at least one row. Each filter row needs a condition, and
    ''' every row but the last needs a link. Groups cannot nest: a second begin before an end, an
    ''' end with no open group, or a group still open at the end each fail.
    ''' </summary>
    Private Function ValidSQL() As Boolean
        Dim i As Integer
        Dim intNumCriteria As Integer
        Dim blnError As Boolean = False
        Dim blnOpenParen As Boolean

        blnOpenParen = False
        If Not SearchOnly Then
            If flxSelect.Rows.Count = 0 Then
                MsgBox("Please Select a Field To Display!", MsgBoxStyle.Exclamation, "Input Error")
                If flxSelect.Enabled Then flxSelect.Focus()
                Exit Function
            End If
        End If

        ' Three rows with a begin on row 1 and an end on row 3 pass; begins on rows 1 and 2 fail
        ' at row 2. A row with both a begin and an end opens and closes on itself and passes.
        intNumCriteria = colWhere.Count
        For i = 1 To intNumCriteria
            ' Item i matches grid row i - 1, which is the row selected for each error.
            If Len(Trim(colWhere(i).Operation)) = 0 Then
                MsgBox("Condition Required!", MsgBoxStyle.Exclamation, "Input Error")
                flxWhere.Rows(i - 1).Selected = True
                If flxWhere.Enabled Then flxWhere.Focus()
                Exit Function
            End If
            If i < intNumCriteria Then
                If Len(Trim(colWhere(i).Operator_)) = 0 Then
                    MsgBox("Link Search Criteria Required!", MsgBoxStyle.Exclamation, "Input Error")
                    flxWhere.Rows(i - 1).Selected = True
                    If flxWhere.Enabled Then
                        flxWhere.Focus()
                    End If
                    Exit Function
                End If
            End If
            If colWhere(i).BeginGroup Then
                If Not blnOpenParen Then
                    blnOpenParen = True
                Else
                    MsgBox("End Group Required Before the Next Begin Group!", MsgBoxStyle.Exclamation, "Input Error")
                    flxWhere.Rows(i - 1).Selected = True
                    If flxWhere.Enabled And flxWhere.Visible Then flxWhere.Focus()
                    Exit Function
                End If
            End If
            If colWhere(i).EndGroup Then
                If blnOpenParen Then
                    blnOpenParen = False
                Else
                    MsgBox("Begin Group Required Before the Next End Group!", MsgBoxStyle.Exclamation, "Input Error")
                    flxWhere.Rows(i - 1).Selected = True
                    flxWhere.Focus()
                    Exit Function
                End If
            End If

        Next i
        ' blnError ends True only on this path, so despite its name it carries the success result.
        If blnOpenParen Then
            MsgBox("End Group Required!", MsgBoxStyle.Exclamation, "Input Error")
            flxWhere.Focus()
        Else
            blnError = True
        End If
        ValidSQL = blnError
    End Function

    ''' <summary>
    ''' Opens the properties dialog of whichever grid last had focus; when the tree had focus last,
    ''' nothing happens.
    ''' </summary>
    Private Sub DisplayProperties()

        Select Case pstrLastGridName

            Case "flxWhere"
                mnuFilterProperties()

            Case "flxSelect"
                mnuDisplayProperties()

            Case "treeFields"

        End Select
    End Sub

    ''' <summary>
    ''' Removes the selected row of whichever grid last had focus; when the tree had focus last, it
    ''' asks the user to pick a grid row.
    ''' </summary>
    Private Sub RemoveRow()

        Select Case pstrLastGridName

            Case "flxWhere"
                mnuFilterRemove()

            Case "flxSelect"
                mnuDisplayRemove()

            Case "treeFields"
                MsgBox("Please select a display or filter field to delete!", MsgBoxStyle.OkOnly, m_strTitle)


        End Select

    End Sub



    ''' <summary>
    ''' Saves the filter part through CommonQuery.SaveWhere, then clears the modified flag.
    ''' </summary>
    Public Sub WhereSave(ByRef r_lngQBProp_RowID As Long)
        CommonQuery.SaveWhere(objQBCommonDB, intDBType, objQBFields, colWhere, r_lngQBProp_RowID, TableNumber, SearchOnly)
        m_blnModified = False
    End Sub


    Private Sub flxSelect_DblClick(sender As Object, e As EventArgs) Handles flxSelect.DoubleClick

        mnuDisplayProperties()

    End Sub

    ''' <summary>
    ''' Only a drag started from the tree adds a display field, and the field added is the tree's
    ''' selected node, which Add2Select reads.
    ''' </summary>
    Private Sub flxSelect_DragDrop(sender As Object, e As DragEventArgs) Handles flxSelect.DragDrop

        If Not IsNothing(m_objDraggedControl) Then

            If m_objDraggedControl.Name = "treeFields" Then
                Add2Select()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Without Copy set here, no drop is allowed and DragDrop is not raised; only a drag from the
    ''' tree gets Copy.
    ''' </summary>
    Private Sub flxSelect_DragEnter(sender As Object, e As DragEventArgs) Handles flxSelect.DragEnter


        If Not IsNothing(m_objDraggedControl) Then

            If m_objDraggedControl.Name = "treeFields" Then
                e.Effect = DragDropEffects.Copy
            End If

        End If

    End Sub

    ''' <summary>
    ''' Records this grid so the toolbar Properties and Delete buttons act on it.
    ''' </summary>
    Private Sub flxSelect_GotFocus(sender As Object, e As EventArgs) Handles flxSelect.GotFocus
        pstrLastGridName = "flxSelect"

    End Sub

    Private Sub flxWhere_DblClick(sender As Object, e As EventArgs) Handles flxWhere.DoubleClick
        mnuFilterProperties()


    End Sub


    ''' <summary>
    ''' Same rule as flxSelect_DragDrop, but the field is added to the filter.
    ''' </summary>
    Private Sub flxWhere_DragDrop(sender As Object, e As DragEventArgs) Handles flxWhere.DragDrop

        If Not IsNothing(m_objDraggedControl) Then

            If m_objDraggedControl.Name = "treeFields" Then
                Add2Where()
            End If

        End If

    End Sub

    Private Sub flxWhere_DragEnter(sender As Object, e As DragEventArgs) Handles flxWhere.DragEnter

        If Not IsNothing(m_objDraggedControl) Then
            If m_objDraggedControl.Name = "treeFields" Then
                e.Effect = DragDropEffects.Copy
            End If

        End If


    End Sub

    Private Sub flxWhere_GotFocus(sender As Object, e As EventArgs) Handles flxWhere.GotFocus
        pstrLastGridName = "flxWhere"

    End Sub

    ''' <summary>
    ''' Call this once the host has set SearchOnly, TableNumber, the three connections and the other
    ''' options; it reads them to lay out the panes, fill the tree and choose the visible buttons.
    ''' </summary>
    Public Sub Init()

        ' Full mode splits the tree from a right pane that holds both grids stacked. Search-only
        ' mode keeps the vertical split, hides the display grid and the horizontal bar, and leaves
        ' picRight's resize handlers to give flxWhere the whole pane.
        If Not SearchOnly Then
            ' Define a vertical split
            spVSet.HostPane = picMain
            spVSet.LeftPane = treeFields
            spVSet.RightPane = picRight
            spVSet.SplitBar = picVSplit
            spVSet.SplitOn = False


            ' Define a horizontal split
            spHSet.HostPane = picRight
            spHSet.TopPane = flxSelect
            spHSet.BottomPane = flxWhere
            spHSet.SplitBar = picHSplit
            spHSet.SplitOn = False


            m_strTitle = "Query Builder"


        Else
            spVSet.HostPane = picMain
            spVSet.LeftPane = treeFields
            spVSet.RightPane = picRight
            spVSet.SplitBar = picVSplit
            spVSet.SplitOn = False

            flxSelect.Visible = False
            picHSplit.Visible = False
            m_strTitle = "Advanced / Named Search"
        End If

        ' The host gets the bare title here; the QueryID setter later adds the query name.
        RaiseEvent FillParentTitle(m_strTitle)

        SetupFlexGrids()
        ' Fills treeFields and returns the field metadata keyed by node tag; Not DefaultToTabOrder
        ' fills the same flag the sort buttons pass.
        objQBFields = CommonQuery.BuildQBFields(objRefCommonDB, TableNumber, treeFields, SearchOnly,
            LevelToShow, Not DefaultToTabOrder, False, CrystalReportsFormatted,
             CustomHiddenFlags)

        CommonQuery.LoadProperties(objQBCommonDB, m_arsQBProperties, 0, TableNumber)

        ' Search-only mode hides the new, export, run, reorder and sort buttons; full mode hides
        ' the apply-filter and clear-filter buttons instead.
        If SearchOnly Then
            cmdNew.Visible = False
            cmdNewSep.Visible = False
            cmdFile.Visible = False
            cmdFileSep.Visible = False
            cmdRun.Visible = False
            cmdRunSep.Visible = False
            cmdDisplayUp.Visible = False
            cmdDisplayDown.Visible = False
            cmdDisplaySep.Visible = False
            cmdSortAlpha.Visible = False
            cmdSortTab.Visible = False
            cmdSortSep.Visible = False
            If SearchOnlyAndHideApplyFilter Then
                cmdSaveExit.Visible = False
                cmdSaveExitSep.Visible = False
            End If
        Else
            cmdSaveExit.Visible = False
            cmdSaveExitSep.Visible = False
            cmdClear.Visible = False
            cmdClearSep.Visible = False
        End If

        cmdHelp.Visible = (QBContextID > 0)

        ' Lays out the toolbar and main pane for the current size at once, without waiting for a
        ' resize event.
        UserControl_Resize(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Double-clicking a field adds it to the filter in search-only mode, where the display grid is
    ''' hidden, and to the display otherwise.
    ''' </summary>
    Private Sub treeFields_DblClick(sender As Object, e As EventArgs) Handles treeFields.DoubleClick

        If Not IsNothing(treeFields.SelectedNode) Then
            If SearchOnly Then
                Add2Where()
            Else
                Add2Select()
            End If
        End If

    End Sub

    Private Sub UserControl_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim lngBorderWidth As Long
        Dim lngBorderHeight As Long

        ' Falls back to borders of 7 by 25 when there is no form yet (the designer sizes the control
        ' before it is placed on one) or GetBorders fails.
        If IsNothing(ParentForm) OrElse Not GetBorders(ParentForm, lngBorderWidth, lngBorderHeight) Then
            lngBorderWidth = 7
            lngBorderHeight = 25
        End If

        ' With a width of 600 and a border of 7, the toolbar gets 593 and picMain gets 600 - 14 =
        ' 586; with a height of 400 and a 28-pixel toolbar, picMain gets 400 - 28 - 25 = 347. Both
        ' picMain sizes are floored at 0.
        QBToolBar.SetBounds(0, 0, Me.Width - lngBorderWidth, QBToolBar.Height)
        picMain.SetBounds(0, QBToolBar.Height, Max((Me.Width - (lngBorderWidth * 2)), 0), Max((Me.Height - QBToolBar.Height - lngBorderHeight), 0))

        spVSet.ResizePanes()

    End Sub

    ''' <summary>
    ''' Removes the selected display row after OK is confirmed. The item is removed first, using the
    ''' row's index, because a removed row no longer has a valid index.
    ''' </summary>
    Private Sub mnuDisplayRemove()

        Dim lngRowCount As Integer
        Dim pRS As DataGridViewRow

        If flxSelect.SelectedRows.Count > 0 Then

            pRS = flxSelect.SelectedRows(0)
            lngRowCount = MsgBox("Remove " & pRS.Cells(0).Value & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Remove Field")

            With flxSelect

                If lngRowCount = MsgBoxResult.Ok Then
                    colSelect.Remove(pRS.Index + 1)
                    flxSelect.Rows.Remove(pRS)
                    m_blnModified = True
                End If
            End With
        Else
            MsgBox("Please Select a Row!", MsgBoxStyle.Exclamation, "Remove")
        End If

    End Sub

    ''' <summary>
    ''' Opens the filter editor for the selected row, seeded from the matching colWhere item and the
    ''' field metadata; on OK it writes the results back to both the grid cells and the item.
    ''' </summary>
    Private Sub mnuFilterProperties()

        Dim rsTabLinkCol As Arrayset = Nothing
        Dim strSQL As String
        Dim intCol As Integer
        Dim objField As clsQBField
        Dim pRS As DataGridViewRow

        ' Inside this With block, members such as .TableNumber and .Init belong to the dialog, not
        ' to this control.
        With New frmFilterFields
            If flxWhere.SelectedRows.Count > 0 Then
                intCol = flxWhere.SelectedRows(0).Index + 1
                pRS = flxWhere.SelectedRows(0)
                objField = objQBFields.Item(colWhere.Item(intCol).FieldID)
                ' By default the dialog's value list comes from the field's own table and column.
                .TableNumber = objField.Tab_LinkID
                .Col_ID = objField.Col_ID

                .CCombo = CC(objField.CCombo)

                ' Looks for a bound combo (Col2Bind 'Y') defined on the field's parent table and
                ' column, joined to the table and column that fill it.
                strSQL = "SELECT RefParent.TableName, RefColumn.CName, RefParent.DefWhereClause, " &
                    "RefCombo.Combo_Tab_LinkID, RefCombo.Combo_Col_ID, RefCombo.Add_Col_ID, " &
                    "RefCombo.Col2Bind FROM RefCombo, RefParent, RefColumn WHERE RefCombo.Tab_LinkID = " & objField.Parent_Tab_LinkID _
                    & " AND RefCombo.Col_ID = " & objField.Parent_Col_ID & " AND RefParent.Tab_LinkID = " & _
                    "RefCombo.Combo_Tab_LinkID " & "AND RefColumn.Tab_LinkID = RefParent.Tab_LinkID " &
                    "AND RefColumn.Col_ID = RefCombo.Combo_Col_ID " &
                    "AND RefCombo.Col2Bind = 'Y' ORDER BY RefCombo.Col2Bind DESC"

                If objRefCommonDB.OpenArraySet(strSQL, rsTabLinkCol) Then
                    If Not rsTabLinkCol.IsEmptySet() Then
                        ' When that combo is filled from this very field, the dialog uses the
                        ' parent table and column instead, with CCombo forced to "Y".
                        If rsTabLinkCol.DefField("Combo_Tab_LinkID").Value(-1) = objField.Tab_LinkID And rsTabLinkCol.DefField("Combo_Col_ID").Value(-1) = objField.Col_ID And rsTabLinkCol.DefField("Col2Bind").Value(-1) = "Y" Then
                            .TableNumber = objField.Parent_Tab_LinkID
                            .Col_ID = objField.Parent_Col_ID
                            .CCombo = "Y"
                        End If
                    End If
                End If
                .objSWCommonDB = objSWCommonDB
                .objRefCommonDB = objRefCommonDB
                .MaxRows = MaxRows
                .WildChar = WildChar
                .Flags = Flags
                .intDBType = intDBType
                .CrystalReportsFormatted = CrystalReportsFormatted
                .FieldName = CStr(pRS.Cells(pFLXFILTERFIELDNAME).Value)
                .FieldType = colWhere(intCol).FieldType
                .CheckType = colWhere(intCol).CheckType
                ' A date field that holds a numeric value counts as a relative date: Value 7 on a
                ' date field opens with CurrDatePlus True.
                .CurrDatePlus = (colWhere.Item(intCol).FieldType = "D") And (IsNumeric(colWhere.Item(intCol).Value))
                .BeginGroup = CBool(colWhere(intCol).BeginGroup)
                .EndGroup = CBool(colWhere(intCol).EndGroup)
                .Init()
                ' The current condition, link and value are handed over after the dialog's Init.
                .FieldOperation = pRS.Cells(pFLXFILTEROPERATION).Value
                .FieldOperator = CStr(pRS.Cells(pFLXFILTEROPERATOR).Value)
                .FieldValue = colWhere(intCol).Value

                .ShowDialog()
                If .OK2Save Then
                    pRS.Cells(pFLXFILTEROPERATION).Value = CStr(.FieldOperation)
                    colWhere(intCol).Operation = .FieldOperation
                    pRS.Cells(pFLXFILTEROPERATOR).Value = CStr(.FieldOperator)
                    colWhere(intCol).Operator_ = CStr(.FieldOperator)

                    colWhere(intCol).CurrDatePlus = .CurrDatePlus
                    colWhere(intCol).DateType = .DateType
                    colWhere(intCol).Value = .FieldValue
                    ' Same display rules as RestoreWhere: relative dates wrap the number by
                    ' DateType, and other dates show as short dates.
                    If .CurrDatePlus Then
                        Select Case .DateType
                            Case "Y"
                                pRS.Cells(pFLXFILTERVALUE).Value = "Year(" & CStr(.FieldValue) & ")"
                            Case "M"
                                pRS.Cells(pFLXFILTERVALUE).Value = "Month(" & CStr(.FieldValue) & ")"
                            Case "D"
                                pRS.Cells(pFLXFILTERVALUE).Value = "Day(" & CStr(.FieldValue) & ")"
                            Case Else
                                pRS.Cells(pFLXFILTERVALUE).Value = "Now() + " & CStr(.FieldValue)
                        End Select
                    Else
                        If .FieldType = "D" Then
                            pRS.Cells(pFLXFILTERVALUE).Value = Format(.FieldValue, "Short Date")
                        Else
                            pRS.Cells(pFLXFILTERVALUE).Value = .FieldValue
                        End If
                    End If
                    pRS.Cells(pFLXFILTERBEGINGROUP).Value = IIf(.BeginGroup, "(", "")
                    colWhere(intCol).BeginGroup = .BeginGroup
                    pRS.Cells(pFLXFILTERENDGROUP).Value = IIf(.EndGroup, ")", "")
                    colWhere(intCol).EndGroup = .EndGroup
                    m_blnModified = True
                End If
            Else
                MsgBox("Please Select a Row!", MsgBoxStyle.Exclamation, "Properties")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the selected item's display settings into frmDisplayFields and, on OK, back into the
    ''' item; of these settings, only the title is visible in the grid, in the second column.
    ''' </summary>
    Private Sub mnuDisplayProperties()

        Dim intCol As Integer
        Dim pRS As DataGridViewRow
        With New frmDisplayFields
            If flxSelect.SelectedRows.Count > 0 Then
                intCol = flxSelect.SelectedRows(0).Index + 1
                pRS = flxSelect.SelectedRows(0)
                .objRefCommonDB = objRefCommonDB
                .FieldName = CStr(pRS.Cells(pFLXSELECTFIELDNAME).Value)
                .FieldTitle = colSelect(intCol).Title
                .FieldSize = colSelect(intCol).Size
                .FieldSort = colSelect(intCol).Sort
                .FieldType = colSelect(intCol).FieldType
                .FieldFormat = colSelect(intCol).FieldFormat
                .FieldAgg = colSelect(intCol).Aggregate
                .FieldNumChars = colSelect(intCol).NumChars
                .FmtDecDigits = colSelect(intCol).FmtDecDigits
                .FmtIntDigits = colSelect(intCol).FmtIntDigits
                .LeadingZeros = colSelect(intCol).LeadingZeros
                .ShowDialog()
                If .OK2Save Then
                    pRS.Cells(pFLXSELECTTITLE).Value = CStr(.FieldTitle)
                    colSelect(intCol).Title = CStr(.FieldTitle)
                    colSelect(intCol).Size = .FieldSize
                    colSelect(intCol).Sort = .FieldSort
                    colSelect(intCol).FieldFormat = .FieldFormat
                    colSelect(intCol).Aggregate = .FieldAgg
                    colSelect(intCol).NumChars = .FieldNumChars
                    colSelect(intCol).FmtDecDigits = .FmtDecDigits
                    colSelect(intCol).FmtIntDigits = .FmtIntDigits
                    colSelect(intCol).LeadingZeros = .LeadingZeros
                    m_blnModified = True
                End If
            Else
                MsgBox("Please Select a Row!", MsgBoxStyle.Exclamation, "Properties")
            End If

        End With
    End Sub


    ''' <summary>
    ''' Same as mnuDisplayRemove for the filter grid: the colWhere item goes first, using the row
    ''' index, then the row.
    ''' </summary>
    Private Sub mnuFilterRemove()

        Dim lngRowCount As Integer
        Dim pRS As DataGridViewRow

        If flxWhere.SelectedRows.Count > 0 Then

            pRS = flxWhere.SelectedRows(0)
            lngRowCount = MsgBox("Remove " & pRS.Cells(pFLXFILTERFIELDNAME).Value & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Remove Field")
            With flxWhere

                If lngRowCount = MsgBoxResult.Ok Then
                    colWhere.Remove(pRS.Index + 1)
                    flxWhere.Rows.Remove(pRS)
                    m_blnModified = True
                End If
            End With
        Else
            MsgBox("Please Select a Row!", MsgBoxStyle.Exclamation, "Remove")
        End If

    End Sub


    ''' <summary>
    ''' In full mode the horizontal splitter sizes both grids; in search-only mode flxWhere fills
    ''' the pane, less 3 pixels of width.
    ''' </summary>
    Private Sub picRight_Resize(sender As Object, e As EventArgs) Handles picRight.Resize
        If Not SearchOnly Then
            spHSet.ResizePanes()
        Else
            flxWhere.SetBounds(0, 0, picRight.Width - 3, picRight.Height)
        End If

    End Sub


    ''' <summary>
    ''' Dragging the vertical bar: mouse-down arms the split, each move resizes the panes at the
    ''' pointer's X, and mouse-up applies the last position and disarms it.
    ''' </summary>
    Private Sub picVSplit_MouseDown(sender As Object, e As MouseEventArgs) Handles picVSplit.MouseDown
        spVSet.SplitOn = True

    End Sub


    Private Sub picVSplit_MouseMove(sender As Object, e As MouseEventArgs) Handles picVSplit.MouseMove
        If spVSet.SplitOn Then spVSet.ResizePanes(e.X)

    End Sub


    Private Sub picVSplit_MouseUp(sender As Object, e As MouseEventArgs) Handles picVSplit.MouseUp
        If spVSet.SplitOn Then
            spVSet.ResizePanes(e.X)
            spVSet.SplitOn = False
        End If

    End Sub


    ''' <summary>
    ''' Same arm, resize and disarm cycle for the horizontal bar, using the pointer's Y.
    ''' </summary>
    Private Sub picHSplit_MouseDown(sender As Object, e As MouseEventArgs) Handles picHSplit.MouseDown
        spHSet.SplitOn = True

    End Sub


    Private Sub picHSplit_MouseMove(sender As Object, e As MouseEventArgs) Handles picHSplit.MouseMove
        If spHSet.SplitOn Then spHSet.ResizePanes(e.Y)

    End Sub

    Private Sub picHSplit_MouseUp(sender As Object, e As MouseEventArgs) Handles picHSplit.MouseUp
        If spHSet.SplitOn Then
            spHSet.ResizePanes(e.Y)
            spHSet.SplitOn = False
        End If


    End Sub

    ''' <summary>
    ''' Dropping a grid row onto the tree removes that grid's selected row, after the usual
    ''' confirmation.
    ''' </summary>
    Private Sub treeFields_DragDrop(sender As Object, e As DragEventArgs) Handles treeFields.DragDrop
        If Not IsNothing(m_objDraggedControl) Then

            If m_objDraggedControl.Name = "flxSelect" OrElse m_objDraggedControl.Name = "flxWhere" Then

                If m_objDraggedControl.Name = "flxSelect" Then
                    mnuDisplayRemove()
                Else
                    mnuFilterRemove()
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Only drags from either grid may drop on the tree.
    ''' </summary>
    Private Sub treeFields_DragEnter(sender As Object, e As DragEventArgs) Handles treeFields.DragEnter

        If Not IsNothing(m_objDraggedControl) Then

            If m_objDraggedControl.Name = "flxSelect" OrElse m_objDraggedControl.Name = "flxWhere" Then
                e.Effect = DragDropEffects.Copy
            End If

        End If

    End Sub

    Private Sub treeFields_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles treeFields.ItemDrag

    End Sub

    Private Sub treeFields_GotFocus(sender As Object, e As EventArgs) Handles treeFields.GotFocus
        pstrLastGridName = "treeFields"

    End Sub

    Private Sub cmdProperties_Click(sender As Object, e As EventArgs) Handles cmdProperties.Click
        DisplayProperties()

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        RemoveRow()

    End Sub

    ''' <summary>
    ''' Clears the query name with row ID 0, which sets the parent title back to the bare title,
    ''' then starts a new query.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        QueryID(0) = ""
        NewQuery()

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveQuery()

    End Sub

    ''' <summary>
    ''' Apply-filter button of search-only mode: builds the filter and hands it to the host through
    ''' SQLWhere and CommandExit.
    ''' </summary>
    Private Sub cmdSaveExit_Click(sender As Object, e As EventArgs) Handles cmdSaveExit.Click
        BuildSearchSQL()

    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        OpenQuery()

    End Sub

    Private Sub cmdRun_Click(sender As Object, e As EventArgs) Handles cmdRun.Click
        RunQuery()

    End Sub

    Private Sub cmdFile_Click(sender As Object, e As EventArgs) Handles cmdFile.Click
        DumpFile()

    End Sub

    Private Sub cmdDisplayDown_Click(sender As Object, e As EventArgs) Handles cmdDisplayDown.Click
        If flxSelect.SelectedRows.Count > 0 Then
            MoveSelect(flxSelect.SelectedRows(0).Index, False)
        End If

    End Sub

    Private Sub cmdDisplayUp_Click(sender As Object, e As EventArgs) Handles cmdDisplayUp.Click
        If flxSelect.SelectedRows.Count > 0 Then
            MoveSelect(flxSelect.SelectedRows(0).Index, True)
        End If

    End Sub

    ''' <summary>
    ''' Shows the SQL built from the current state in frmSQL for viewing; nothing is run or stored.
    ''' </summary>
    Private Sub cmdSQL_Click(sender As Object, e As EventArgs) Handles cmdSQL.Click
        If ValidSQL Then
            Dim strWhereClause As String
            strWhereClause = WhereClause
            With New frmSQL
                .SQLString = CommonQuery.BuildSQLString(intDBType, objRefCommonDB, TableNumber, colSelect, colWhere, objQBFields,
                    ,
                    SQLFrom, strWhereClause, ,,
                    UseWhereForJoins)

                .ShowDialog()
            End With

        End If

    End Sub

    ''' <summary>
    ''' Empties only the filter, and marks the query modified so OK2Exit asks to save.
    ''' </summary>
    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        If MsgBox("Clear current filter?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, m_strTitle) = MsgBoxResult.Yes Then
            While colWhere.Count >= 1
                colWhere.Remove(1)
            End While
            flxWhere.Rows.Clear()
            m_blnModified = True

        End If

    End Sub


    ''' <summary>
    ''' Clears both lists before rebuilding objQBFields, because each item's FieldID indexes the
    ''' collection being replaced; True in this BuildQBFields argument is what Init passes when
    ''' DefaultToTabOrder is False.
    ''' </summary>
    Private Sub cmdSortAlpha_Click(sender As Object, e As EventArgs) Handles cmdSortAlpha.Click
        If MsgBox("Current display and filter must be cleared before sorting!  Clear display and filter?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, m_strTitle) = MsgBoxResult.Yes Then
            While colSelect.Count >= 1
                colSelect.Remove(1)
            End While
            flxSelect.Rows.Clear()
            While colWhere.Count >= 1
                colWhere.Remove(1)
            End While
            flxWhere.Rows.Clear()

            objQBFields = CommonQuery.BuildQBFields(objRefCommonDB, TableNumber, treeFields, SearchOnly,
            LevelToShow, True, False, CrystalReportsFormatted, CustomHiddenFlags)
        End If

    End Sub


    ''' <summary>
    ''' Same clearing as cmdSortAlpha, then a rebuild with that argument set to False.
    ''' </summary>
    Private Sub cmdSortTab_Click(sender As Object, e As EventArgs) Handles cmdSortTab.Click
        If MsgBox("Current display and filter must be cleared before sorting!  Clear display and filter?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, m_strTitle) = MsgBoxResult.Yes Then
            While colSelect.Count >= 1
                colSelect.Remove(1)
            End While
            flxSelect.Rows.Clear()
            While colWhere.Count >= 1
                colWhere.Remove(1)
            End While
            flxWhere.Rows.Clear()
            objQBFields = CommonQuery.BuildQBFields(objRefCommonDB, TableNumber, treeFields, SearchOnly,
            LevelToShow, False, False, CrystalReportsFormatted, CustomHiddenFlags)
        End If

    End Sub


    ''' <summary>
    ''' Raises CommandExit without checking for unsaved changes; OK2Exit is the separate check.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        RaiseEvent CommandExit()

    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click

    End Sub

    ''' <summary>
    ''' Defaults that the host may change before Init: all levels shown, no report formatting, joins
    ''' in the WHERE part, and toolbar routing starting at the tree.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        pstrLastGridName = "treeFields"

        LevelToShow = LevelType.All
        CrystalReportsFormatted = False
        DefaultToTabOrder = False
        SearchOnlyAndHideApplyFilter = False

        UseWhereForJoins = True


    End Sub


    ''' <summary>
    ''' Also handles picRight's resize; in search-only mode it gives flxWhere the full pane width.
    ''' </summary>
    Private Sub picRight_Resize1(sender As Object, e As EventArgs) Handles picRight.Resize
        If Not SearchOnly Then
            spHSet.ResizePanes()
        Else
            flxWhere.SetBounds(0, 0, picRight.Width, picRight.Height)
        End If
    End Sub

    Private Sub flxSelect_Leave(sender As Object, e As EventArgs) Handles flxSelect.Leave
        If flxSelect.SelectedRows.Count > 0 Then
            flxSelect.SelectedRows(0).Selected = False
        End If
    End Sub

    Private Sub flxWhere_Leave(sender As Object, e As EventArgs) Handles flxWhere.Leave

        If flxWhere.SelectedRows.Count > 0 Then
            flxWhere.SelectedRows(0).Selected = False
        End If

    End Sub

    ''' <summary>
    ''' Records the press point that MouseMove measures drag distance from.
    ''' </summary>
    Private Sub flxSelect_MouseDown(sender As Object, e As MouseEventArgs) Handles flxSelect.MouseDown

        pintLastX = e.X
        pintLastY = e.Y

    End Sub

    Private Sub flxWhere_MouseDown(sender As Object, e As MouseEventArgs) Handles flxWhere.MouseDown

        pintLastX = e.X
        pintLastY = e.Y

    End Sub


    Private Sub treeFields_MouseDown(sender As Object, e As MouseEventArgs) Handles treeFields.MouseDown

        pintLastX = e.X
        pintLastY = e.Y

    End Sub

    ''' <summary>
    ''' Starts dragging this grid once the pointer, pressed below the column headers, moves more
    ''' than 6 pixels on either axis: pressed at (40, 30), a move to (47, 30) is 7 away and starts a
    ''' drag, while (46, 30) does not. DoDragDrop blocks until the drop ends.
    ''' </summary>
    Private Sub flxSelect_MouseMove(sender As Object, e As MouseEventArgs) Handles flxSelect.MouseMove

        If e.Y > flxSelect.ColumnHeadersHeight Then
            If Not pbolDragging And pintLastX > 0 And pintLastY > 0 Then

                If Math.Abs(pintLastX - e.X) > 6 Or Math.Abs(pintLastY - e.Y) > 6 Then
                    pbolDragging = True
                    m_objDraggedControl = sender
                    m_objDraggedControl = flxSelect

                    flxSelect.DoDragDrop(flxSelect, DragDropEffects.Copy)
                End If
            ElseIf pbolDragging And Not (e.Button = Windows.Forms.MouseButtons.Left) Then
                ' While still marked as dragging with the left button released, the mouse-up reset
                ' runs here.
                flxSelect_MouseUp(sender, e)
            End If
        End If



    End Sub

    ''' <summary>
    ''' Resets all drag state; the zeroed press point blocks a new drag until the next press.
    ''' </summary>
    Private Sub flxSelect_MouseUp(sender As Object, e As MouseEventArgs) Handles flxSelect.MouseUp

        pbolDragging = False
        m_objDraggedControl = Nothing
        pintLastX = 0
        pintLastY = 0

    End Sub

    ''' <summary>
    ''' Same drag detection as flxSelect_MouseMove, for filter rows.
    ''' </summary>
    Private Sub flxWhere_MouseMove(sender As Object, e As MouseEventArgs) Handles flxWhere.MouseMove

        If e.Y > flxWhere.ColumnHeadersHeight Then
            If Not pbolDragging And pintLastX > 0 And pintLastY > 0 Then

                If Math.Abs(pintLastX - e.X) > 6 Or Math.Abs(pintLastY - e.Y) > 6 Then
                    pbolDragging = True
                    m_objDraggedControl = sender
                    m_objDraggedControl = flxWhere

                    flxWhere.DoDragDrop(flxWhere, DragDropEffects.Copy)
                End If
            ElseIf pbolDragging And Not (e.Button = Windows.Forms.MouseButtons.Left) Then
                flxWhere_MouseUp(sender, e)
            End If
        End If


    End Sub

    Private Sub flxWhere_MouseUp(sender As Object, e As MouseEventArgs) Handles flxWhere.MouseUp

        pbolDragging = False
        m_objDraggedControl = Nothing
        pintLastX = 0
        pintLastY = 0

    End Sub

    Private Sub treeFields_MouseUp(sender As Object, e As MouseEventArgs) Handles treeFields.MouseUp

        pbolDragging = False
        m_objDraggedControl = Nothing
        pintLastX = 0
        pintLastY = 0

    End Sub

    ''' <summary>
    ''' Same 6-pixel drag rule for the tree, with no header area to exclude; the drag carries
    ''' treeFields, and the drop target reads the selected node.
    ''' </summary>
    Private Sub treeFields_MouseMove(sender As Object, e As MouseEventArgs) Handles treeFields.MouseMove

        Debug.Print(CStr(Not pbolDragging) & " " & CStr(pintLastX) & " " & CStr(pintLastY))
        If Not pbolDragging And pintLastX > 0 And pintLastY > 0 Then

            If Math.Abs(pintLastX - e.X) > 6 Or Math.Abs(pintLastY - e.Y) > 6 Then
                pbolDragging = True
                m_objDraggedControl = treeFields
                treeFields.DoDragDrop(treeFields, DragDropEffects.Copy)
            End If
        ElseIf pbolDragging And Not (e.Button = Windows.Forms.MouseButtons.Left) Then
            treeFields_MouseUp(sender, e)
        End If


    End Sub


    ''' <summary>
    ''' The index is the saved row ID and is used only by the setter; the getter ignores it. With
    ''' the title "Query Builder", QueryID(12) = "Sales" shows "Query Builder (Sales)", and a row ID
    ''' of 0 shows the bare title.
    ''' </summary>
    ''' <summary>
    ''' Names the query just opened (its QBProperties row is loaded); a named search then runs again at once.
    ''' </summary>
    Public WriteOnly Property QueryName() As String
        Set(value As String)
            ' The row ID comes from the loaded properties row, so the name appears in the title
            ' only when that row ID is above 0.
            QueryID(NC(m_arsQBProperties("RowID").Value)) = value
            ' In search-only mode this builds the filter and raises CommandExit, the same path the
            ' apply-filter button takes.
            If SearchOnly Then BuildSearchSQL()
        End Set
    End Property

    ''' <summary>
    ''' As the Default property, it can also be set with the indexer form Me(rowID) = name.
    ''' </summary>
    Default Public Property QueryID(ByVal v_lngQueryRowID As Long) As String
        Get
            Return m_strQueryID
        End Get
        Set(value As String)
            m_strQueryID = value
            m_lngQueryRowID = v_lngQueryRowID
            RaiseEvent FillParentTitle(m_strTitle & IIf(m_lngQueryRowID > 0, " (" & m_strQueryID & ")", ""))
        End Set
    End Property

End Class
