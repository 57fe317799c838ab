' Forwards host notifications, drives the control's command bar and menu items, and runs the
' search, retrieve-all and field-attributes dialogs for this reference-screen control. Each Wrap
' method only raises the event of the same name, with ByRef arguments carrying handler decisions
' back to the caller. Search and retrieve-all share state: arrSearch, MaxRows, m_blnSearchByOR,
' m_blnRetrieveAll and the query-builder strings. The two record-fetch routines (FilterReference,
' FillGrid) then reload the grid from that state. Refresh work is bracketed by
' UpdateControls(True) before and UpdateControls(False) after.
Imports CommonDBLayer
Imports CyleNix
Imports ZenveTec

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    'Screen wizard control to construct queries

    '---------------------------------------------
    'V. 3.09 Custom Events
    '---------------------------------------------

    'Array to hold Grid Data and also properties of the Grids
    '---

    '-------------------------------------------
    'Tab Click event
    '-------------------------------------------
    Private Sub tabReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabReference.Click

        ' On a tab change the UDF grid and column validation are re-run between the
        ' UpdateControls(True)/(False) pair used throughout this class, passing the newly selected
        ' tab index to ScatterUDFGrid.
        UpdateControls(True)
        ScatterUDFGrid(-2, "", tabReference.SelectedIndex, 0)
        ' ValidCol is called twice, first with "MAINTAB" and mode 2, then with an empty name and
        ' mode 3; keep this order if the calls change.
        ValidCol("MAINTAB", 2, False, 0, Nothing, False)
        ValidCol("", 3, False, 0, Nothing, False)
        UpdateControls(False)

    End Sub
    '-------------------------------------------


    '17-May-2002 - Wrapper Routines
    Public Sub WrapButtonClick(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW)
        ' An event can only be raised inside its declaring class, so these public wrappers let
        ' other code fire this control's events; each one passes its arguments through unchanged.
        RaiseEvent ButtonClick(lngTableNumber, strColumnName, r_objSW)
    End Sub
    Public Sub WrapChangeBaseProperties(ByVal v_lngTableNumber As Long, ByVal r_arrFieldProp As Object, ByVal v_blnFields As Boolean, ByVal v_blnGrids As Boolean)
        RaiseEvent ChangeBaseProperties(v_lngTableNumber, r_arrFieldProp, v_blnFields, v_blnGrids)
    End Sub
    Public Sub WrapFillingOfGrid(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByVal v_strFieldName As String, ByRef r_objRow As Object, ByRef r_varValue As Object)
        RaiseEvent FillingOfGrid(v_lngTableNumber, v_strGridName, v_strFieldName, r_objRow, r_varValue)
    End Sub
    ''' <summary>
    ''' Because the flag is ByRef on both the wrapper and the event, a handler that sets it to False
    ''' hands that value back to whoever called the wrapper.
    ''' </summary>
    Public Sub WrapJustBeforeImportOfEachRecord(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean)
        RaiseEvent JustBeforeImportOfEachRecord(lngTableNumber, r_objSW, r_blnContinueWithImportOfThisRecord)
    End Sub
    Public Sub WrapSpinChange(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal blnSpinUp As Boolean)
        RaiseEvent SpinChange(lngTableNumber, strColumnName, r_objSW, blnSpinUp)
    End Sub
    Public Sub WrapExtraButtonClick(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strFieldKeyType As String, ByVal varValue As Object, r_objSW As TorviLin.clsSW)
        RaiseEvent ExtraButtonClick(lngTableNumber, strFieldKey, strFieldKeyType, varValue, r_objSW)
    End Sub
    Public Sub WrapBeforeNew(ByVal lngTableNumber As Object, ByVal r_objSW As TorviLin.clsSW, ByVal v_blnReplicate As Boolean)
        RaiseEvent BeforeNew(lngTableNumber, r_objSW, v_blnReplicate)
    End Sub
    Public Sub WrapBeforeEdit(ByVal lngTableNumber As Long, ByVal r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithEdit As Boolean)
        RaiseEvent BeforeEdit(lngTableNumber, r_objSW, r_blnContinueWithEdit)
    End Sub
    Public Sub WrapDefaultSearch(ByVal lngTableNumber As Long, ByVal arrSearch As Object)
        RaiseEvent DefaultSearch(lngTableNumber, arrSearch)
    End Sub
    Public Sub WrapJustAfterSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String)
        RaiseEvent JustAfterSave(lngTableNumber, r_objSW, strActivity)
    End Sub
    ''' <summary>
    ''' Every argument is ByRef, so Load handlers can replace the table number, defaults, title,
    ''' init object and merge-field collection before the caller continues.
    ''' </summary>
    Public Sub WrapLoad(ByRef r_lngTableNumber As Long, ByRef r_objNewDefaults As TorviLin.DefFields, ByRef r_Title As String, ByRef r_objSWInit As TorviLin.clsSWInit, ByRef r_colCustomMergeFields As Collection)
        RaiseEvent Load(r_lngTableNumber, r_objNewDefaults, r_Title, r_objSWInit, r_colCustomMergeFields)
    End Sub
    Public Sub WrapLoadAfterInit(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW)
        RaiseEvent LoadAfterInit(lngTableNumber, r_objSW)
    End Sub
    ''' <summary>
    ''' bolOK2Delete is ByRef here, so a handler can veto the delete; the matching JustAfterDelete
    ''' wrapper passes it ByVal, where handlers can only read it.
    ''' </summary>
    Public Sub WrapJustBeforeDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long)
        RaiseEvent JustBeforeDelete(lngTableNumber, strFieldKey, strKey, bolOK2Delete, v_lngParentTableNumber)
    End Sub
    Public Sub WrapJustAfterDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByVal bolOK2Delete As Boolean, v_lngParentTableNumber As Long)
        RaiseEvent JustAfterDelete(lngTableNumber, strFieldKey, strKey, bolOK2Delete, v_lngParentTableNumber)
    End Sub
    ''' <summary>
    ''' OK2Merge is ByRef in both this and the replace wrapper, letting a handler refuse the change
    ''' after seeing the original and new values.
    ''' </summary>
    Public Sub WrapJustBeforeMerge(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean)
        RaiseEvent JustBeforeMerge(lngTableNumber, strFieldKey, strKey, OriginalValue, NewValue, OK2Merge)
    End Sub
    Public Sub WrapJustBeforeReplace(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean)
        RaiseEvent JustBeforeReplace(lngTableNumber, strFieldKey, strKey, OriginalValue, NewValue, OK2Merge)
    End Sub
    Public Sub WrapJustBeforeSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String)
        RaiseEvent JustBeforeSave(lngTableNumber, r_objSW, strActivity)
    End Sub
    ''' <summary>
    ''' r_blnLock is ByRef, so handlers decide whether the lock goes ahead.
    ''' </summary>
    Public Sub WrapJustBeforeLock(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String, ByRef r_blnLock As Boolean)
        RaiseEvent JustBeforeLock(lngTableNumber, r_objSW, strActivity, r_blnLock)
    End Sub
    Public Sub WrapUnload(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithUnload As Boolean)
        RaiseEvent UnLoad(lngTableNumber, r_objSW, r_blnContinueWithUnload)
    End Sub
    Public Sub WrapReCalc(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByVal r_objSW As TorviLin.clsSW, ByVal strActivity As String)
        RaiseEvent ReCalc(lngTableNumber, bolCheckAll, strColumnName, r_objSW, strActivity)
    End Sub
    Public Sub WrapSWGotFocus(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String)
        RaiseEvent SWGotFocus(lngTableNumber, strColumnName, r_objSW, strActivity)
    End Sub
    ''' <summary>
    ''' bolValid comes back ByRef; handlers set it to report whether the input (one column or, with
    ''' bolCheckAll, all of them) passed.
    ''' </summary>
    Public Sub WrapValidInput(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByRef bolValid As Boolean, ByVal strActivity As String)
        RaiseEvent ValidInput(lngTableNumber, bolCheckAll, strColumnName, r_objSW, bolValid, strActivity)
    End Sub
    Public Sub WrapJustBeforeLetterMerge(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String, ByVal v_strLetterSubject As String, ByVal v_strLetterBody As String, ByVal v_blnEMail As Boolean, ByVal v_blnPrint As Boolean, ByVal v_blnFirstTime As Boolean)
        RaiseEvent JustBeforeLetterMerge(v_lngTableNumber, v_lngLetterID, v_strRowID, v_strLetterSubject, v_strLetterBody, v_blnEMail, v_blnPrint, v_blnFirstTime)
    End Sub
    Public Sub WrapJustBeforeCancel(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String)
        RaiseEvent JustBeforeCancel(lngTableNumber, r_objSW, strActivity)
    End Sub
    ''' <summary>
    ''' r_arrdata is ByRef so a handler can supply the array used to fill the named UDF grid.
    ''' </summary>
    Public Sub WrapFillUDFGrid(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByVal r_objSW As TorviLin.clsSW, ByRef r_arrdata As Object)
        RaiseEvent FillUDFGrid(v_lngTableNumber, v_strGridName, r_objSW, r_arrdata)
    End Sub
    Public Sub WrapCheckForAddOnTheFly(ByVal v_lngTableNumber As Long, ByRef OK2Add As Boolean)
        RaiseEvent CheckForAddOnTheFly(v_lngTableNumber, OK2Add)
    End Sub
    ''' <summary>
    ''' Two ByRef results come back: whether lookup is allowed and whether it is read-only.
    ''' </summary>
    Public Sub WrapCheckForLookup(ByVal v_lngTableNumber As Long, ByRef OK2ForLookup As Boolean, ByRef r_blnReadOnly As Boolean)
        RaiseEvent CheckForLookup(v_lngTableNumber, OK2ForLookup, r_blnReadOnly)
    End Sub
    Public Sub WrapAfterLetterAdd(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String)
        RaiseEvent AfterLetterAdd(v_lngTableNumber, v_lngLetterID, v_strRowID)
    End Sub
    '----------------------------------------------------------

    '-----------------------------------------
    'Home-made Command Bar for ctlReference
    '-----------------------------------------
    Private Sub cmdAddDup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddDup.Click
        ' True asks AddReference to replicate the current record, the same call the Replicate menu
        ' item makes.
        AddReference(True)
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DeleteReference()
    End Sub
    Private Sub grdReference_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdReference.KeyDown

        ' HotKeys sees every key first; Delete then also deletes the current reference unless
        ' HideDelete is set.
        HotKeys(e.KeyCode, e, Nothing)
        If e.KeyCode = Keys.Delete And Not HideDelete Then DeleteReference()

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Dim intanswer As Long

        ' Yes saves and No discards through CancelReference(True); Cancel matches neither branch,
        ' so the record stays in its current edit state.
        intanswer = MsgBox("Do you wish to save your changes?", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "System Message")
        If intanswer = MsgBoxResult.Yes Then
            SaveReference()
        ElseIf intanswer = MsgBoxResult.No Then
            CancelReference(True)
        End If

    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveReference()
    End Sub
    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Refresh()
    End Sub
    ''' <summary>
    ''' Shows frmSearch modally in a loop until a search returns rows or the user cancels. Returns
    ''' True only when FilterReference found rows; cancelling the dialog returns False.
    ''' </summary>
    Private Function SearchReference(Optional ByVal v_blnDefault2Search As Boolean = False) As Boolean

        'Init form to show?

        Dim frmSearch_Renamed As New frmSearch
        Dim intCntr As Integer
        Dim intRow As Integer
        Dim blnOK2Syncrhonize As Boolean
        Dim blnResult As Boolean

        ' Errors while toggling Enabled are ignored; the control is disabled while the dialog is
        ' open and re-enabled at SearchEnd on every exit path.
        On Error Resume Next
        Me.Enabled = False
        On Error GoTo 0

        ' The loop ends only through Exit While after a successful filter or GoTo SearchEnd when
        ' the user cancels the dialog.
        While True

            With frmSearch_Renamed

                .MyIcon = Me.ParentForm.Icon
                ' Current search state is copied into the dialog here and, after OK, arrSearch,
                ' MaxRows and SearchByOR are copied back, so the criteria persist between
                ' searches.
                .arrSearch = arrSearch
                .strTitle = lblTitle.Text
                .MaxRows = MaxRows
                .HelpFile = strHelpFile
                .SearchContextID = m_lngSearchContextID
                .SearchByOR = m_blnSearchByOR
                .objRefCommonDB = objRefCommonDB
                .objSWCommonDB = objSWCommonDB
                .intDBType = intDBType
                .TableNumber = TableNumber
                .WildChar = WildChar
                .Flags = m_strFlags
                ' ShowSearch is called before ShowDialog so the dialog is populated from the
                ' values just assigned.
                .ShowSearch()
                .ShowDialog(Me)
                blnResult = .OK2Search

                If .OK2Search Then

                    'Query FROM and query WHERE will have to be reset each time here
                    'Or else the search with have 'double' query additions which will
                    'essentially bollix things up.

                    m_strQBWhere = ""
                    QBAdvFindName = ""
                    m_strQBFROM = ""

                    m_blnSearchByOR = .SearchByOR

                    arrSearch = .arrSearch
                    MaxRows = .MaxRows
                    ' A filtered search leaves retrieve-all mode; RetrieveAll is the only routine
                    ' here that sets this flag to True.
                    m_blnRetrieveAll = False

                    'Search here
                    UpdateControls(True)

                    ' blnOK2Syncrhonize is assigned nowhere else in this routine, so the
                    ' default-search check after the loop depends on what FilterReference leaves
                    ' in it.
                    If Not FilterReference(.ResetSearch, "", blnOK2Syncrhonize, v_blnDefault2Search) Then

                        MsgBox("No records retrieved based on the current search criteria!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Search Error")

                        'zero out the search
                        intCntr = UBound(arrSearch, 1)
                        ' UBound(arrSearch, 1) is the last row index, so the loop covers every
                        ' criteria row inclusively.
                        For intRow = 0 To intCntr
                            arrSearch(intRow, 1) = ""                                'set value back to ""
                            arrSearch(intRow, 2) = ""                                'set operator back to ""
                            arrSearch(intRow, 3) = ""                                'set to combo back to "" or is it To?
                            ' Column 4 becomes "L" when column 5 is found inside "C,M" and "E"
                            ' otherwise; for example InStr("C,M", "M") is 3, giving "L", while "D"
                            ' gives 0 and "E".
                            arrSearch(intRow, 4) = IIf(InStr("C,M", arrSearch(intRow, 5)) > 0, "L", "E")
                        Next intRow

                        UpdateControls(False)
                        ' Quick fix to get round inoperative forms problem
                        ' Problem has been an ongoing one
                        frmSearch_Renamed = Nothing
                        ' A fresh dialog instance is built so the next pass starts from the
                        ' cleared arrSearch rather than the rejected form's contents.
                        frmSearch_Renamed = New frmSearch
                    Else
                        Exit While
                    End If
                Else
                    GoTo SearchEnd
                End If
            End With

        End While

        ' For a default search that FilterReference marked for synchronising, the filter is run
        ' again with reset; if that also finds nothing a new blank record is started.
        If v_blnDefault2Search = True And blnOK2Syncrhonize = True Then
            If Not FilterReference(True, "", False, False) Then
                AddReference(False)
            End If
        End If

        ' The current-row index is reset only on the success path; a cancel jumps past this and
        ' past UpdateControls(False).
        m_intCurrRow = 0

        UpdateControls(False)


' Both exit paths meet here. On a first-pass cancel UpdateControls(True) was never called, and
' after a failed search it was already closed at the reset step, so skipping the later call keeps
' the pair balanced.
SearchEnd:

        frmSearch_Renamed = Nothing
        On Error Resume Next
        Me.Enabled = True
        On Error GoTo 0
        ' FindFirst runs whether the search succeeded or was cancelled.
        FindFirst(False)


        Return blnResult

    End Function
    Private Sub cmdFind_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.ButtonClick
        SearchReference(False)
    End Sub
    Private Sub FindToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        SearchReference(False)
    End Sub
    Private Sub RetrieveAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RetrieveAllToolStripMenuItem.Click
        RetrieveAll()
    End Sub
    ''' <summary>
    ''' Clears every search criterion, sets retrieve-all mode and reloads the grid through FillGrid;
    ''' when nothing comes back the mode is dropped and a blank record is started.
    ''' </summary>
    Private Sub RetrieveAll()
        Dim intAnswer As Integer
        Dim intRow As Integer
        Dim intCntr As Integer
        Dim blnSilentCount As Boolean

        intAnswer = MsgBox("Retrieve all records - some slowdown may occur?" & vbCr & vbCr & "Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Retrieving All")

        ' vbYes has the same value as MsgBoxResult.Yes, so only an explicit Yes proceeds.
        If intAnswer = vbYes Then

            ' SilentCount is forced to True for the reload and the caller's setting is restored
            ' afterwards; the restore only runs if FillGrid and AddReference return normally.
            blnSilentCount = SilentCount
            SilentCount = True

            UpdateControls(True)

            intCntr = UBound(arrSearch, 1)
            ' Same reset as the failed-search path: columns 1 to 3 emptied and column 4 set to "L"
            ' or "E" from column 5.
            For intRow = 0 To intCntr
                arrSearch(intRow, 1) = ""                                'set value back to ""
                arrSearch(intRow, 2) = ""                                'set operator back to ""
                arrSearch(intRow, 3) = ""                                'set to combo back to "" or is it To?
                arrSearch(intRow, 4) = IIf(InStr("C,M", arrSearch(intRow, 5)) > 0, "L", "E")
            Next intRow

            m_blnRetrieveAll = True

            If Not FillGrid("", "", "", False) Then

                MsgBox("No records retrieved based on the current search criteria!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Search Error")

                m_blnRetrieveAll = False
                AddReference(False)

            End If

            UpdateControls(False)

            SilentCount = blnSilentCount

        End If

    End Sub
    Private Sub cmdAdd_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.ButtonClick
        AddReference(False)
    End Sub
    Private Sub AddToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        AddReference(False)
    End Sub
    Private Sub ReplicateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplicateToolStripMenuItem.Click
        AddReference(True)
    End Sub
    ''' <summary>
    ''' Opens frmAttributes for one property row, seeding it with the position, size and tab index
    ''' of the row's control, taken from arrGridProp column 13 for grids or arrFieldProp column 44
    ''' for fields.
    ''' </summary>
    Private Sub FieldAttributes(ByVal v_intPropRow As Long, ByVal v_blnIsGrid As Boolean)

        Dim frmAttributes As New frmAttributes
        Dim objTempSet As Arrayset = Nothing
        Dim ctlTempControl As Label
        Dim ctlCurControl As Object
        Dim strSQL As String

        With frmAttributes

            .MyIcon = Me.ParentForm.Icon
            .ParentRef = Me
            .PropRow = v_intPropRow
            .IsGrid = v_blnIsGrid

            'if it's a grid control use different array and value set
            If v_blnIsGrid Then
                ctlCurControl = arrGridProp(v_intPropRow, 13)
            Else
                ctlCurControl = arrFieldProp(v_intPropRow, 44)
            End If

            If Not v_blnIsGrid Then
                .FieldName = arrFieldProp(v_intPropRow, 0)
                .SLabel = arrFieldProp(v_intPropRow, 8)
                .Desc = arrFieldProp(v_intPropRow, 11)
            Else
                .FieldName = "Grid (" & arrMasterGrids(v_intPropRow, 15)
            End If

            ' For a field of type "M" whose column 29 is "N", the top is moved above the label
            ' held in column 45 plus a 3-pixel gap; for example a control at Top 100 with a
            ' 20-high label gives lngTop 77.
            If arrFieldProp(v_intPropRow, 1) = "M" Then

                If arrFieldProp(v_intPropRow, 29) = "N" Then
                    ctlTempControl = arrFieldProp(v_intPropRow, 45)
                    .lngTop = ctlCurControl.Top - ctlTempControl.Height - 3
                Else
                    .lngTop = ctlCurControl.Top
                End If

            Else

                If v_blnIsGrid Then
                    .lngTop = ctlCurControl.Top
                Else
                    .lngTop = ctlCurControl.Top
                End If

            End If
            .lngLeft = ctlCurControl.Left
            .lngWidth = ctlCurControl.Width
            .lngHeight = ctlCurControl.Height
            .lngTabIndex = ctlCurControl.TabIndex
            ' LabelWidth is read from RefColumn by table number and the row's column ID
            ' (arrFieldProp column 10); the value is concatenated straight into the SQL text.
            strSQL = "SELECT LabelWidth " & _
                    "FROM RefColumn " & _
                    "WHERE Tab_LinkID = " & CStr(TableNumber) & " " & _
                    "AND Col_ID = " & arrFieldProp(v_intPropRow, 10)
            ' LabelWidth is set only when the query opens and returns a row; otherwise the form
            ' keeps whatever value it already has.
            If objRefCommonDB.OpenArraySet(strSQL, objTempSet) Then
                If Not objTempSet.IsEmptySet Then
                    'get label width
                    .LabelWidth = objTempSet.DefField("LabelWidth").Value
                End If
            End If

            .Text = "Properties"
            .SnapToIncr = SnapToIncr
            ' Modal with this control as owner, so the code below runs only after the attributes
            ' form closes.
            .ShowDialog(Me)

        End With
        ' The local reference is released once the dialog has returned.
        frmAttributes = Nothing

    End Sub

End Class
