' Handles this reference control's keyboard shortcuts, field-label drag start, edit entry, cancel,
' refresh, validation of lookup values and the query-builder searches. HotKeys maps keys to the
' command routines, and each one runs only when its button is enabled or its flag allows it. The
' strActivity field ("NOACT", "EDIT", "ADD") is shared state that gates refresh and edit entry,
' and it is reset to "NOACT" on cancel. A row lock taken by RefreshControls when bolBusLock is set
' is released in CancelReference, or right away when the form is view-only. AdvancedFind passes
' its search result to FillGrid through m_strQBWhere and m_strQBFROM.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports IxvaRio
Imports CommonDBLayer

Partial Public Class ctlReference
	Inherits System.Windows.Forms.UserControl

	'Global interface variables
	'Events

	Private lngStaticValue As Long

    ''' <summary>
    ''' Starts a copy drag of the field's control (arrFieldProp column 44) once the pointer has
    ''' moved more than 6 units on either axis from the last recorded point. For example, a last
    ''' point of (20,30) and a current point of (27,30) gives a difference of 7, so the drag begins.
    ''' A recorded coordinate of zero on either axis means no drag origin, so no drag can start.
    ''' </summary>
    Private Sub SW_MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
        If AllowMove Then
            If pbolDragging = False And pintLastX > 0 And pintLastY > 0 Then
                If Abs(pintLastX - x) > 6 Or Abs(pintLastY - y) > 6 Then
                    pbolDragging = True
                    m_objDraggedControl = arrFieldProp(UniqueID, 44)
                    ' DoDragDrop does not return until the drop finishes or is cancelled, so the
                    ' drag state stays set for the whole operation.
                    arrFieldProp(UniqueID, 44).DoDragDrop(arrFieldProp(UniqueID, 44), DragDropEffects.Copy)
                End If
            ElseIf pbolDragging = True And Button <> System.Windows.Forms.MouseButtons.Left Then
                ' If the left button is no longer held during a drag, the drag state is reset the
                ' same way a button release would reset it.
                SW_MouseUp(UniqueID, Button, x, y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends any drag and zeroes the last point, which makes SW_MouseMove refuse to start a new drag
    ''' until fresh coordinates are recorded.
    ''' </summary>
    Private Sub SW_MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
        pbolDragging = False
        m_objDraggedControl = Nothing
        pintLastX = 0
        pintLastY = 0
    End Sub

    ''' <summary>
    ''' Maps shortcut keys to commands, and each command runs only when its button is enabled. A
    ''' command that runs sets SuppressKeyPress so the key is not passed on to the focused field.
    ''' </summary>
    Public Sub HotKeys(ByVal KeyCode As Integer, ByVal e As System.Windows.Forms.KeyEventArgs, Optional ByVal TabIndex As Object = Nothing)
        Dim Shift As Boolean = e.Shift
        Dim Ctrl As Boolean = e.Control
        Dim Alt As Boolean = e.Alt

        Dim lRtnValue As Long

        If Ctrl Or Alt Then
            Select Case KeyCode
                ' Ctrl is a Boolean, so "And Ctrl" gives the key code itself when Ctrl is True
                ' (-1) and 0 when it is False. With Alt alone, every case value becomes 0, so no
                ' letter shortcut matches.
                Case System.Windows.Forms.Keys.D And Ctrl
                    'Delete
                    If cmdDelete.Enabled And Not HideDelete Then
                        DeleteReference()
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.E And Ctrl
                    'Refresh
                    If strActivity = "NOACT" Then
                        ' Ctrl+E starts editing the selected row, and only when no add or edit is
                        ' already in progress.
                        RefreshControls()
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.F And Ctrl
                    'Find
                    If cmdFind.Enabled Then
                        SearchReference(False)
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.A And Ctrl
                    'Add
                    If cmdAdd.Enabled And Not HideAdd Then
                        AddReference(False)
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.R And Ctrl
                    'Copy
                    If cmdAdd.Enabled And Not HideAdd Then
                        ' Ctrl+R reuses the add path with True, which the comment marks as the
                        ' Copy command.
                        AddReference(True)
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.P And Ctrl
                    'Print
                    If cmdPrint.Enabled Then
                        PrintSW.PrintForm(lblTitle.Text, Me.ParentForm, False)
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.Q And Ctrl
                    'Query
                    If cmdQuery.Enabled And UseQueryBuilder Then
                        QueryBuilder()
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.S And Ctrl
                    'Save
                    If cmdSave.Enabled Then
                        SaveReference()
                        e.SuppressKeyPress = True
                    End If
                Case System.Windows.Forms.Keys.F4 And Ctrl
                    'Exit
                    If cmdExit.Enabled Then
                        OK2Exit(True)
                        e.SuppressKeyPress = True
                        ' Leaves at once after the exit request so that the function-key section
                        ' below is not evaluated as well.
                        Exit Sub
                    End If
            End Select
        End If

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F1
                'Help
                ShowRefHelp()
            Case System.Windows.Forms.Keys.F2
                ShowLookup(ctlCheck)
            Case System.Windows.Forms.Keys.F5
                'Refresh
                If cmdRefresh.Enabled Then Refresh()
            Case System.Windows.Forms.Keys.Escape
                ' Escape prompts only when cancel is possible and the control is neither grid-only
                ' nor view-only. Choosing Cancel in the message box leaves everything unchanged.
                If cmdCancel.Enabled And Not bolGridOnly And Not ViewOnly Then
                    lRtnValue = MsgBox("Do you wish to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "System Message")
                    Select Case lRtnValue
                        Case vbYes
                            SaveReference()
                            e.SuppressKeyPress = True
                        Case vbNo
                            ' This flag is set before CancelReference(True) runs, so the cancel
                            ' path can read it.
                            m_blnDontUnloadAutoControls = True
                            CancelReference(True)
                            e.SuppressKeyPress = True
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Help is requested only when the Help button is visible and a non-blank help file is set. The
    ''' host handles the ShowHelp event and receives the file and the context id.
    ''' </summary>
    Public Sub ShowRefHelp()
        If cmdHelp.Visible Then
            If Len(Trim(strHelpFile)) > 0 Then
                RaiseEvent ShowHelp(strHelpFile, lngHelpContextID)
            End If
        End If
    End Sub

    Private Sub ShowLookup(ByVal Source As System.Windows.Forms.Control)
    End Sub

	''' <summary>
	''' Opens the general query builder as a modal dialog with this control's database connections,
	''' table, flags and limits. Nothing is read back from the dialog after it closes, unlike
	''' AdvancedFind.
	''' </summary>
	Private Sub QueryBuilder()
		Dim a As frmQueryBuilder
		a = New frmQueryBuilder
		a.objSWCommonDB = objSWCommonDB
		a.objRefCommonDB = objRefCommonDB
		a.objQBCommonDB = objQBCommonDB
		a.DBType = pintDBType
		a.LevelToShow = QBLevelToShow
		a.HelpFile = strHelpFile
		a.QBContextID = m_lngQBContextID
		a.DefaultToTabOrder = InStr(m_strFlags, "DPS") > 0
		a.WhereClause = WhereClause
		a.TableNumber = TableNumber
		a.MaxRows = MaxRows
		a.WildChar = WildChar
        a.Flags = m_strFlags
        a.CustomHiddenFlags = CustomHiddenFlags
        a.UseWhereForJoins = UseWhereForJoins
        a.ShowDialog(Me)
        a = Nothing
    End Sub

	''' <summary>
	''' Runs a search-only query builder and reloads the grid with the criteria it returns. It
	''' returns True when the user entered criteria, even if no rows matched.
	''' </summary>
	Private Function AdvancedFind() As Boolean
		Dim a As frmQueryBuilder
        Dim blnReturn As Boolean
        a = New frmQueryBuilder
        With a
            .objSWCommonDB = objSWCommonDB
            .objQBCommonDB = objQBCommonDB
            .objRefCommonDB = objRefCommonDB
            .SearchOnly = True
            .DBType = pintDBType
            .SQLFrom = strFrom
            .LevelToShow = QBLevelToShow
            .HelpFile = strHelpFile
            .QBContextID = m_lngAdvSearchContextID
            .DefaultToTabOrder = InStr(m_strFlags, "DPS") > 0
            .WhereClause = WhereClause
            'Date Promise Searches should always be done on TableNumber 27 since that
            'is the key programs tablenumber used to find the DPS context_id...
            If (InStr(m_strFlags, "DPS") > 0 And (TableNumber = 41 Or TableNumber = 46)) Then
                .TableNumber = 27
            ElseIf (InStr(m_strFlags, "DPS") > 0 And (TableNumber = 40 Or TableNumber = 48)) Then
                .TableNumber = 31
            Else
                .TableNumber = TableNumber
            End If
            .MaxRows = MaxRows
            .WildChar = WildChar
            .Flags = m_strFlags
            .CustomHiddenFlags = CustomHiddenFlags
            .UseWhereForJoins = UseWhereForJoins
            .ShowDialog(Me)
            If Len(Trim(.SQLWhere)) > 0 Then
                ' The criteria are wrapped in parentheses so that FillGrid can combine them with
                ' other conditions without changing their precedence.
                m_strQBWhere = "(" & .SQLWhere & ")"
            End If
            ' The FROM clause is taken from the dialog on every call, even when no criteria were
            ' entered.
            m_strQBFROM = .SQLFrom
        End With
        blnReturn = (Len(Trim(a.SQLWhere)) > 0)
        If Len(Trim(a.SQLWhere)) > 0 Then
            m_blnRetrieveAll = False
            UpdateControls(True)
            If Not FillGrid("", "", "", False) Then
                MsgBox("No records retrieved based on the current search criteria!", MsgBoxStyle.Exclamation, "Search Error")
                ' When nothing matches, the query-builder filters are cleared and the grid is
                ' filled again without them. If that also returns no rows, the control switches to
                ' adding a new record.
                m_strQBWhere = ""
                m_strQBFROM = ""
                If Not FillGrid("", "", "", False) Then
                    AddReference(False)
                End If
            End If
            UpdateControls(False)
        End If
        AdvancedFind = blnReturn
    End Function


	''' <summary>
	''' Abandons the current add or edit. During an add with no grid rows, or with FormOnly and
	''' Default2New both set, it exits only when bolExit is True and otherwise does nothing. In any
	''' other case it restores the selected row's saved values.
	''' </summary>
	Private Sub CancelReference(ByVal bolExit As Boolean)
        Dim lstEntry As System.Windows.Forms.ListViewItem

		'This controls the elimination of current data if a new data is being added, just abandon the attempt.
		ValidCol("", 8, False, 0, Nothing, False) 'Reset control states
		'We need at least one header row
		If strActivity = "ADD" And (grdReference.Items.Count = 0 Or FormOnly And Default2New) Then
			If bolExit Then
				strActivity = "NOACT"
				WrapCommandExit()
            Else
                Exit Sub
            End If

        ElseIf IsSelected(grdReference, lstEntry, False) Then
            If bolBusLock And strActivity = "EDIT" Then
                ' The lock is released only while editing, because that is the only state in which
                ' RefreshControls takes it.
                UtilityData.RowUnLock(objSWCommonDB, strTableName, lstEntry.Tag)
            End If
            UpdateControls(True)
            'Force row unlock in CancelReference as well as WrapCommandCancel
            strActivity = "NOACT"
            UpdateControls(False)
            ' Re-scattering the selected row replaces any edited field values with the row's
            ' stored data.
            Scatter(lstEntry, True)
            UpdateControls(False)
        End If
    End Sub

    ''' <summary>
    ''' Checks that a lookup field's typed value exists in its source table. Only rows flagged "Y"
    ''' in column 9 and "N" in column 33 are checked, and an empty value (blank text for type "C",
    ''' zero otherwise) passes. On failure the user can add the value through a modal reference
    ''' form, and the value is then checked again.
    ''' </summary>
    Private Function ValidCombo(ByVal v_intPropRow As Integer, Optional ByVal v_blnGoToEditOnTheFly As Boolean = False) As Boolean
        Dim strMsg As String = "",
            blnCancel As Boolean,
            frmTemp As frmRefModal,
            lngTemp As Long,
            strSource As String = "",
            objTemp As IxvaRio.ctlLookup,
            objTempDefault As DefFields,
            objVariant As Object,
            blnGood As Boolean = True
        frmTemp = New frmRefModal
        If arrFieldProp(v_intPropRow, 9) = "Y" And arrFieldProp(v_intPropRow, 33) = "N" Then
            objTemp = arrFieldProp(v_intPropRow, 44)
            objVariant = objTemp.Value(False)
            If arrFieldProp(v_intPropRow, 1) = "C" Then
                If Len(Trim(objVariant)) = 0 Then
                    Return blnGood
                End If
            ElseIf objVariant = 0 Then
                Return blnGood
            End If
            If CommonRef.ValidComboText(objSWCommonDB, objRefCommonDB, lngTableNumber, arrFieldProp(v_intPropRow, 10), objVariant, arrFieldProp(v_intPropRow, 1), lngTemp, strSource, blnCancel) = False Then
                ' ValidComboText reports the lookup's table in lngTemp. If blnCancel is still True
                ' after this event, the value counts as invalid and the user is asked whether to
                ' add it.
                RaiseEvent CheckForAddOnTheFly(lngTemp, blnCancel)
                If blnCancel Then
                    blnGood = False
                    'Offer to open a ticket form here
                    strMsg = "Invalid " & arrFieldProp(v_intPropRow, 8) & "!" & Chr(13) & Chr(13) & "Add to Table!"
                    If MsgBox(strMsg, CType(MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), "Validation Error") = MsgBoxResult.Yes Then
                        frmTemp = New frmRefModal
                        objTempDefault = New DefFields
                        With frmTemp
                            .objParent = Me
                            .objSWCommonDB = objSWCommonDB
                            .objQBCommonDB = objQBCommonDB
                            .intDBType = intDBType
                            .objRefCommonDB = objRefCommonDB
                            .Default2New = True
                            ' The new record is pre-filled with the rejected value in the source
                            ' field that ValidComboText reported.
                            objTempDefault.Add(strSource, objVariant, "")
                            .objNewDefaults = objTempDefault
                            .ExitLeft = ExitLeft
                            .HelpFile = HelpFile
                            .WildChar = WildChar
                            .UseQueryBuilder = UseQueryBuilder
                            .InitDir = InitDir
                            .MaxRows = MaxRows
                            .UseSWFields = UseSWFields
                            .QBLevelToShow = QBLevelToShow
                            .SilentCount = SilentCount
                            .SilentSort = SilentSort
                            .StationID = StationID
                            .FirstName = FirstName
                            .LastName = LastName
                            .Flags = Flags
                            .CustomTabs = CustomTabs
                            .TableNumber = lngTemp
                            .Init()
                            .ShowDialog(Me)
                            .MyIcon = Nothing
                            .objSWCommonDB = Nothing
                            .objRefCommonDB = Nothing
                            .objParent = Nothing
                            .objNewDefaults = Nothing
                        End With
                        frmTemp = Nothing

                        objTemp.Refresh()
                        ' The lookup is reloaded so it includes the new record, the typed value is
                        ' put back, and the result of the second check becomes the return value.
                        objTemp.Value(False) = objVariant
                        blnGood = CommonRef.ValidComboText(objSWCommonDB, objRefCommonDB, lngTableNumber, arrFieldProp(v_intPropRow, 10), objVariant, arrFieldProp(v_intPropRow, 1), lngTemp, strSource, blnCancel)
                    End If
                End If
            End If
        End If
        ValidCombo = blnGood
    End Function

    ''' <summary>
    ''' Builds the caption label for field row v_intRow. It is placed at an explicit twips position
    ''' from column 18 when that is positive, or else stacked below the previous label on the
    ''' field's tab page.
    ''' </summary>
    Private Function CreateLabel(ByRef arrColumns As Object, ByVal v_intRow As Integer) As System.Windows.Forms.Label
        Dim g_bolSelected As Boolean, g_bolTabbing As Boolean
        Dim Label As New System.Windows.Forms.Label, objTemp As System.Windows.Forms.TabPage

        If NC(arrColumns(v_intRow, 18)) > 0 Then
            'Y position is above top of tabpage
            Label.Top = Twips2Pixel(arrColumns(v_intRow, 18))
        Else
            objTemp = tabReference.TabPages(arrColumns(v_intRow, 20))
            ' The tab page's Tag holds the Top of the last stacked label and must start at 0.
            ' Successive labels get Tops of 12, 44, 76 and so on, because each adds 32 to the
            ' last.
            If objTemp.Tag = 0 Then
                Label.Top = 12
                objTemp.Tag = 12
            Else
                Label.Top = objTemp.Tag + 32
                objTemp.Tag = Label.Top
            End If
        End If

        ' The 3-pixel offset is applied after the Tag is stored, so it does not build up from one
        ' stacked label to the next.
        Label.Top += 3
        Label.Visible = (arrFieldProp(v_intRow, 18) = "Y")
        Label.Text = CC(arrColumns(v_intRow, 0))
        Label.Tag = v_intRow
        g_bolSelected = CC(arrColumns(v_intRow, 51)) = "Y"
        g_bolTabbing = CC(arrColumns(v_intRow, 52)) = "Y"
        Label.ForeColor = System.Drawing.SystemColors.WindowText
        ' With red-for-required on, a field flagged "Y" in column 2 or "A" in column 4 gets red
        ' text and forces the first font flag on.
        If m_blnRedForRequired And (CC(arrFieldProp(v_intRow, 2)) = "Y" Or CC(arrFieldProp(v_intRow, 4)) = "A") Then
            g_bolSelected = True
            Label.ForeColor = Color.Red
        End If
        ' When columns 49 and 50 are blank or not positive, the font defaults to Microsoft Sans
        ' Serif at size 8.
        Label.Font = CreateFont(CStr(IIf(Len(CC(arrColumns(v_intRow, 49))) > 0, CC(arrColumns(v_intRow, 49)), "Microsoft Sans Serif")), CDbl(IIf(NC(arrColumns(v_intRow, 50)) > 0, NC(arrColumns(v_intRow, 50)), 8)), g_bolSelected, g_bolTabbing, False)
        Label.AutoSize = True
        CreateLabel = Label
    End Function

	''' <summary>
	''' Switches the selected row into edit mode and returns True only if editing started. It runs a
	''' ValidCol check (mode 16), takes the row lock when bolBusLock is set, and then runs a second
	''' check (mode 12). If that second check fails, the edit is cancelled again.
	''' </summary>
	Private Function RefreshControls() As Boolean
		Dim g_bolValidated As Boolean
        Dim lstEntry As System.Windows.Forms.ListViewItem
        If IsSelected(grdReference, lstEntry, True) Then
            g_bolValidated = True
            ValidCol("", 16, False, 0, Nothing, g_bolValidated)
            'Here the record is "locked"
            If bolBusLock And g_bolValidated Then g_bolValidated = UtilityData.RowLock(objSWCommonDB, strTableName, lstEntry.Tag, FirstName, LastName, StationID)
            If g_bolValidated Then
                If Not ViewOnly Then
                    strActivity = "EDIT"
                    UpdateControls(False)
                    g_bolValidated = ValidCol("", 12, False, 0, Nothing, False)
                    If Not g_bolValidated Then
                        CancelReference(True)
                    End If
                Else
                    ' A view-only form gives up the lock it has just taken, so the row is not left
                    ' locked.
                    If bolBusLock Then UtilityData.RowUnLock(objSWCommonDB, strTableName, lstEntry.Tag)
                    MsgBox("This is a view only form!" & vbCr & "Editing is not allowed!")
                    g_bolValidated = False
                End If
            End If
        End If
        RefreshControls = g_bolValidated
    End Function

    ''' <summary>
    ''' Reloads the selected row's fields, but only when no add or edit is in progress. If Scatter
    ''' succeeds, only that grid row is updated; if it fails, the whole grid is rebuilt.
    ''' </summary>
    Public Sub Refresh()
        Dim lstEntry As System.Windows.Forms.ListViewItem
        If strActivity = "NOACT" Then
            If IsSelected(grdReference, lstEntry, False) Then
                UpdateControls(True)
                If Scatter(lstEntry, True) Then
                    UpdateGrid(lstEntry.Tag, False)
                Else
                    RefreshGrid()
                End If
                UpdateControls(False)
            End If
        End If
    End Sub
End Class
